' Builds the doctor's financial card form when it opens: a read-only banded grid of movements with
' charge, credit and running-balance columns, filled by the refresh step. The Load handler runs a
' fixed sequence: defaults (title and date range), row filters, then grid construction, and
' finally it fires the refresh button. Grid construction rebuilds the view from nothing, then
' either restores a layout saved through Mod_SQL_Functions under the form and view names, or
' applies default header colours, column widths, alignments and footer summaries. The grid must be
' built before the refresh runs, and column field names must match the names the data source
' returns.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports SelteVel_ERP_Manager.MainForm
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data

Partial Public Class Doctors_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"

    ''' <summary>
    ''' Fr_Load_Defaults and Fr_Arxikopoihsh_View_Main catch their own exceptions. A failure in
    ''' either shows its own message and the sequence still goes on to the later steps.
    ''' </summary>
    Private Sub Doctor_Economics_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Lets pending window messages, such as the first paint, be handled before the setup
            ' work blocks the UI thread.
            Application.DoEvents()

            Call Fr_Load_Defaults()

            Call Fr_Load_Row_Filters()

            ' Runs after the defaults and before the refresh, so the data load binds to a view
            ' whose bands and columns already exist.
            Call Fr_Arxikopoihsh_View_Main()

            ' PerformClick raises the button's Click event, so the initial load goes through the
            ' same handler as a user-triggered refresh.
            Call BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Error text is the procedure name plus the exception message and, if present, the
            ' full inner exception, shown modally over this form.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctor_Economics_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

#Region "Main Functions"

    ''' <summary>
    ''' Sets the window title and gives the date range a default only where the user or a caller has
    ''' not already set one.
    ''' </summary>
    Private Sub Fr_Load_Defaults()

        Try

            RibbonControl1.ShowToolbarCustomizeItem = False

            ' The doctor name goes inside square brackets after the fixed Greek caption.
            Me.Text = "Οικονομική Καρτέλα [" & Me.Doctor_Name & "]"

            ' Each bound is checked on its own, so a preset value is never overwritten. With both
            ' empty, the range runs from 1 January of the current year to the current moment, time
            ' of day included.
            If Combo_Date_Apo.EditValue Is Nothing Then
                Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            End If
            If Combo_Date_Ews.EditValue Is Nothing Then
                Combo_Date_Ews.EditValue = Date.Now
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Recreates the main grid view: options, columns and bands, then either the saved layout or
    ''' the defaults.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            ' Unbinding and clearing the view collection first, together with clearing columns and
            ' bands below, lets this method run again without duplicating columns or bands.
            Grid_List.DataSource = Nothing

            Grid_List.ViewCollection.Clear()

            With GV_List

                .Name = "View_Main" : .Columns.Clear() : .Bands.Clear()
                ' These flags decide what a layout save writes and what RestoreLayoutFromStream
                ' applies, so a stored layout carries appearance, data settings and format rules
                ' as well as positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True

                'Group Details
                .OptionsCustomization.AllowColumnMoving = True : .OptionsCustomization.AllowSort = False : .OptionsCustomization.AllowFilter = False : .OptionsCustomization.AllowGroup = False : .OptionsView.ShowGroupPanel = False

                ' Editors are set to show always, but editing is turned off further down, so cells
                ' stay read-only even when a repository editor is attached.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

                .OptionsView.ColumnAutoWidth = False

                'Set Grid Autosize
                .OptionsView.RowAutoHeight = True

                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                'SUMMARY
                .OptionsView.ShowFooter = True : .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = False
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                'Set Advance Filter
                .OptionsFind.ShowFindButton = False : .OptionsFind.AllowFindPanel = False : .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..." : .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                'Prohibit Editings
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused : .OptionsBehavior.Editable = False : .OptionsBehavior.ReadOnly = True

                'Multi-Select
                .OptionsSelection.MultiSelect = False : .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                'Copy Header
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False : .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                'Bands
                Dim Col_View_Main_Έγγραφο_Kωδ As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Each FieldName must equal a column name in the bound data, including the Greek
                ' text, spaces and dots. The later Columns("...") lookups use the same strings,
                ' and a mismatch leaves a column empty or makes the lookup fail.
                Dim Col_View_Main_Έγγραφο_Ημερομηνία As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Dim Col_View_Main_Έγγραφο_Ώρα As New BandedGridColumn With {.FieldName = "Ώρα", .Visible = True}
                Dim Col_View_Main_Έγγραφο_Asthenis_Pelatis As New BandedGridColumn With {.FieldName = "Ασθενής / Πελάτης", .Visible = True}
                Dim Col_View_Main_Έγγραφο_Τύπος As New BandedGridColumn With {.FieldName = "Τύπος", .Visible = True}
                Dim Col_View_Main_Έγγραφο_Σειρά_Παραστατικού As New BandedGridColumn With {.FieldName = "Τεμάχια", .Visible = True}
                ' The memo repository editor, with RowAutoHeight on, lets long comments wrap and
                ' makes the row taller.
                Dim Col_View_Main_Σχόλια As New BandedGridColumn With {.FieldName = "Σχόλια Κίνησης", .Visible = True, .ColumnEdit = Col_Grid_Memo}
                Col_View_Main_Έγγραφο_Ημερομηνία.DisplayFormat.FormatType = FormatType.DateTime : Col_View_Main_Έγγραφο_Ημερομηνία.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_View_Main_Έγγραφο_Ώρα.DisplayFormat.FormatType = FormatType.DateTime : Col_View_Main_Έγγραφο_Ώρα.DisplayFormat.FormatString = "HH:mm:ss"
                ' Example: 1234.5 shows as 1,234.5, with the current culture's separators and at
                ' most two decimals.
                Col_View_Main_Έγγραφο_Σειρά_Παραστατικού.DisplayFormat.FormatType = FormatType.Numeric : Col_View_Main_Έγγραφο_Σειρά_Παραστατικού.DisplayFormat.FormatString = "#,#.##"
                Dim Col_View_Main_Χρέωση As New BandedGridColumn With {.FieldName = "Χρέωση", .Visible = True}
                Dim Col_View_Main_Πίστωση As New BandedGridColumn With {.FieldName = "Πίστωση", .Visible = True}
                Dim Col_View_Main_Προ_ΦΠΑ As New BandedGridColumn With {.FieldName = "Προοδευτικό Υπόλοιπο", .Visible = True}
                ' "#,0.00" always shows two decimals; 1234.5 shows as 1,234.50.
                Col_View_Main_Χρέωση.DisplayFormat.FormatType = FormatType.Numeric : Col_View_Main_Χρέωση.DisplayFormat.FormatString = "#,0.00"
                Col_View_Main_Πίστωση.DisplayFormat.FormatType = FormatType.Numeric : Col_View_Main_Πίστωση.DisplayFormat.FormatString = "#,0.00"
                Col_View_Main_Προ_ΦΠΑ.DisplayFormat.FormatType = FormatType.Numeric : Col_View_Main_Προ_ΦΠΑ.DisplayFormat.FormatString = "#,0.00"
                Dim Col_View_Main_Ημ_Καταχώρησης As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_View_Main_Χρήστης_Καταχώρησης As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_View_Main_Ημ_Τελευταίας_Τροποποίησης As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_View_Main_Χρήστης_Τελευταίας_Τροποποίησης As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Col_View_Main_Ημ_Καταχώρησης.DisplayFormat.FormatType = FormatType.DateTime : Col_View_Main_Ημ_Καταχώρησης.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_View_Main_Ημ_Τελευταίας_Τροποποίησης.DisplayFormat.FormatType = FormatType.DateTime : Col_View_Main_Ημ_Τελευταίας_Τροποποίησης.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex fixes the left-to-right order: movement details, then financial
                ' figures, then record audit data.
                Dim View_Main_Band_01 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
                Dim View_Main_Band_02 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχείων Οικονομικών", .Name = "Στοιχείων Οικονομικών", .VisibleIndex = 1}
                Dim View_Main_Band_03 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2, .Visible = True}

                View_Main_Band_01.ImageOptions.Image = My.Resources.grid_16x16
                View_Main_Band_02.ImageOptions.Image = My.Resources.currency_16x16
                View_Main_Band_03.ImageOptions.Image = My.Resources.Record_Info_16x16

                'Add View
                Grid_List.ViewCollection.Add(GV_List)

                'Add Bands
                GV_List.Bands.AddRange({View_Main_Band_01, View_Main_Band_02, View_Main_Band_03})

                'Add Columns
                View_Main_Band_01.Columns.Add(Col_View_Main_Έγγραφο_Kωδ)
                ' A banded column is shown only under the band it is added to, so these Add calls
                ' decide the grouping under each header.
                View_Main_Band_01.Columns.Add(Col_View_Main_Έγγραφο_Ημερομηνία)
                View_Main_Band_01.Columns.Add(Col_View_Main_Έγγραφο_Ώρα)
                View_Main_Band_01.Columns.Add(Col_View_Main_Έγγραφο_Asthenis_Pelatis)
                View_Main_Band_01.Columns.Add(Col_View_Main_Έγγραφο_Τύπος)
                View_Main_Band_01.Columns.Add(Col_View_Main_Έγγραφο_Σειρά_Παραστατικού)
                View_Main_Band_01.Columns.Add(Col_View_Main_Σχόλια)

                View_Main_Band_02.Columns.Add(Col_View_Main_Χρέωση)
                View_Main_Band_02.Columns.Add(Col_View_Main_Πίστωση)
                View_Main_Band_02.Columns.Add(Col_View_Main_Προ_ΦΠΑ)

                View_Main_Band_03.Columns.Add(Col_View_Main_Ημ_Καταχώρησης)
                View_Main_Band_03.Columns.Add(Col_View_Main_Χρήστης_Καταχώρησης)
                View_Main_Band_03.Columns.Add(Col_View_Main_Ημ_Τελευταίας_Τροποποίησης)
                View_Main_Band_03.Columns.Add(Col_View_Main_Χρήστης_Τελευταίας_Τροποποίησης)

                ' The layout is looked up by the form's Name and the view Name "View_Main" set
                ' above. Renaming either one means the saved layout is no longer found.
                Dim StrmLayout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)

                If StrmLayout IsNot Nothing Then

                    ' The stream wraps the stored bytes so the grid can read them as a saved
                    ' layout.
                    Dim LoMemStream As New MemoryStream(StrmLayout)

                    ' When a layout is restored, the Else branch is skipped. The default colours,
                    ' widths, alignments and footer summaries then come only from what that layout
                    ' stored.
                    GV_List.RestoreLayoutFromStream(LoMemStream)

                Else

                    ' Band colours are set before the loop because the loop copies each band's
                    ' header colour to its columns.
                    View_Main_Band_01.AppearanceHeader.BackColor = Color.Aquamarine
                    View_Main_Band_02.AppearanceHeader.BackColor = Color.SkyBlue
                    View_Main_Band_03.AppearanceHeader.BackColor = Color.PaleTurquoise

                    ' Every band header is centred and bold, and each column header takes its
                    ' band's colour and is centred, so colour groups match the bands.
                    For each_Band_Index = 0 To .Bands.Count - 1 Step 1

                        .Bands(each_Band_Index).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(each_Band_Index).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For each_Band_Column = 0 To .Bands(each_Band_Index).Columns.Count - 1 Step 1

                            .Bands(each_Band_Index).Columns(each_Band_Column).AppearanceHeader.BackColor = .Bands(each_Band_Index).AppearanceHeader.BackColor
                            .Bands(each_Band_Index).Columns(each_Band_Column).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        Next

                    Next

                    ' Widths are scaled by MainForm.X_Ratio. For example, a ratio of 1.25 gives
                    ' Κωδ. 75 instead of 60.
                    .Columns("Κωδ.").Width = 60 * MainForm.X_Ratio
                    .Columns("Ημερομηνία").Width = 80 * MainForm.X_Ratio
                    .Columns("Ώρα").Width = 50 * MainForm.X_Ratio
                    .Columns("Ασθενής / Πελάτης").Width = 250 * MainForm.X_Ratio
                    .Columns("Τύπος").Width = 80 * MainForm.X_Ratio
                    .Columns("Τεμάχια").Width = 60 * MainForm.X_Ratio
                    .Columns("Σχόλια Κίνησης").Width = 350 * MainForm.X_Ratio

                    ' Date and time cells are centred; all other cells keep the grid's default
                    ' alignment.
                    .Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ώρα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns("Χρέωση").Width = 100 * MainForm.X_Ratio
                    .Columns("Πίστωση").Width = 100 * MainForm.X_Ratio
                    .Columns("Προοδευτικό Υπόλοιπο").Width = 100 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Footer: a row count under Κωδ., shown as "# 12 # " for 12 rows, and sums
                    ' under Χρέωση and Πίστωση, where a total of 1234.5 shows as "1,234.50 € ".
                    ' Προοδευτικό Υπόλοιπο gets no footer summary.
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    .Columns("Χρέωση").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                    .Columns("Πίστωση").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση", "{0:0,#.00} € "))

                End If

            End With

        Catch ex As Exception
            ' Any failure while building the grid is reported here. The view may be left partly
            ' built, for example with columns but no restored layout.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
End Class
