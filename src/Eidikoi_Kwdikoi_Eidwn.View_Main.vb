' Rebuilds the form's main banded grid view from scratch and either applies a saved user layout or
' falls back to built-in defaults. It first unbinds the data and clears the grid's views, columns
' and bands. It then sets read-only, cell-select, sortable and groupable behaviour, with
' filtering, the find panel and footer menus turned off. Next it creates thirty columns by field
' name, puts twenty-six of them into an item band and four into an audit band that starts hidden,
' and attaches both bands. A layout fetched by form name and view name then replaces the defaults
' wholesale. When none is returned, the code applies default colours, alignments, scaled widths
' and count summaries instead.
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Repository
Imports SelteVel_ERP_Manager.General_Module
Imports SelteVel_ERP_Manager.SQL_Connection_Class
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports SelteVel_ERP_Manager.Mod_File_Functions

Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Leaves Grid_List with no data source, so the caller has to bind data again afterwards.
    ''' Columns pick up data only by FieldName, so the bound source must expose fields with exactly
    ''' these names. Any exception is shown to the user and not rethrown, which can leave the view
    ''' partly built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' The view collection is emptied so repeated calls do not pile up views. GV_List is
            ' added back further down, once its bands are built.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' This name and the form's Name are the key passed to Load_Grid_Layout. Renaming
                ' the view means previously stored layouts are no longer found.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These flags control what layout streams save and restore. With all of them set,
                ' a restored layout brings back appearance, sorting, grouping and format rules as
                ' well as column positions and widths.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                ' Ορισμός χρώματος για την επιλεγμένη γραμμή
                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' Draw Συμπεριφορά Πλέγματος
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users can sort and group but not filter. The group panel shown below is where
                ' grouping is done by dragging headers.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

                ' Auto width is off so that the fixed widths set in the default branch hold. Wide
                ' content then scrolls horizontally instead of being squeezed.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers appear only for expanded groups, which is where the ΜΚ group count
                ' defined below is displayed.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True ' Ενεργοποίηση των εναλλασσόμενων χρωμάτων γραμμής

                ' The column and footer menus offer no way to add or edit summaries or conditional
                ' formatting. The only summaries are the ones defined in code or restored from a
                ' layout.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' Evresi k Filtrarisma
                .OptionsFind.ShowFindButton = False
                ' The find panel cannot be opened, so the Filter behaviour set next has no effect
                ' unless the panel is enabled.
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Editing is off and the view is read-only, so cell contents cannot be changed
                ' from the grid.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                ' Cell-range selection lets users select a block of cells across rows and columns.
                ' The clipboard settings below copy such a block without its column headers.
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each FieldName is also the key used later through .Columns("..."), so renaming a
                ' field means changing it here, in the default branch and in the data source.
                ' Columns created with Visible False still belong to their band and are only
                ' hidden by default.
                Dim Choose_Column_View_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ", .Visible = True}
                ' Displays the Ενεργό field through the form's Col_Grid_Image_Checkbox repository
                ' item instead of plain text.
                Dim Choose_Column_View_02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Choose_Column_View_03 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True}
                Dim Choose_Column_View_04 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = True}
                Dim Choose_Column_View_05 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim Choose_Column_View_06 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = True}
                Dim Choose_Column_View_07 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Visible = True}
                Dim Choose_Column_View_08 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Προμηθευτή", .Visible = False}
                Dim Choose_Column_View_09 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Προμηθευτής", .Visible = True}
                Dim Choose_Column_View_10 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", .Visible = False}
                Dim Choose_Column_View_11 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = False}
                Dim Choose_Column_View_12 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = True}
                Dim Choose_Column_View_13 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = True}
                Dim Choose_Column_View_14 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = True}
                Dim Choose_Column_View_15 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Φ.Π.Α", .Visible = False}
                Dim Choose_Column_View_16 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
                Dim Choose_Column_View_17 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Μονάδας Μέτρησης", .Visible = False}
                Dim Choose_Column_View_18 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Visible = True}
                Dim Choose_Column_View_19 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Ομάδας", .Visible = False}
                Dim Choose_Column_View_20 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ομάδα", .Visible = True}
                Dim Choose_Column_View_21 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Υποομάδας", .Visible = False}
                Dim Choose_Column_View_22 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = False}
                Dim Choose_Column_View_23 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Οικογένειας", .Visible = False}
                Dim Choose_Column_View_24 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Οικογένεια", .Visible = False}
                Dim Choose_Column_View_25 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Υποοικογένειας", .Visible = False}
                Dim Choose_Column_View_26 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποοικογένεια", .Visible = False}

                ' "#,0.00 €" adds group separators and two decimals. For example, 1234.5 shows as
                ' 1,234.50 € under an English culture and 1.234,50 € under a Greek one, because
                ' separators follow the current culture. The format takes effect only when the
                ' field holds a numeric value.
                Choose_Column_View_10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Choose_Column_View_10.DisplayFormat.FormatString = "#,0.00 €"
                Choose_Column_View_11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Choose_Column_View_11.DisplayFormat.FormatString = "#,0.00 €"
                Choose_Column_View_12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Choose_Column_View_12.DisplayFormat.FormatString = "#,0.00 €"
                Choose_Column_View_13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Choose_Column_View_13.DisplayFormat.FormatString = "#,0.00 €"
                Choose_Column_View_14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Choose_Column_View_14.DisplayFormat.FormatString = "#,0.00 €"
                ' "p2" multiplies the value by 100 and appends a percent sign. A stored 0.24
                ' therefore shows as 24.00 % (spacing per culture), which means the VAT field must
                ' hold a fraction, not a whole percentage.
                Choose_Column_View_16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Choose_Column_View_16.DisplayFormat.FormatString = "p2"

                ' These record-audit columns go into the separate audit band, which starts hidden.
                Dim Choose_Column_View_27 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Choose_Column_View_28 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Choose_Column_View_29 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Choose_Column_View_30 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                ' Uses a 24-hour clock with seconds, e.g. 05/03/2024 14:07:09. The month sits
                ' between day and year regardless of culture.
                Choose_Column_View_27.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Choose_Column_View_27.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Choose_Column_View_29.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Choose_Column_View_29.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex places the item band first and the audit band second. The audit
                ' band is hidden, but a restored layout can make it visible.
                Dim Banded_Grid_Band_Column As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                Dim Banded_Grid_Band_Audit As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2, .Visible = False}
                Banded_Grid_Band_Column.ImageOptions.Image = My.Resources.boproduct_16x16
                Banded_Grid_Band_Audit.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' GV_List goes back into the grid's view collection before the bands and columns
                ' are attached to it.
                Grid_List.ViewCollection.Add(GV_List)
                .Bands.AddRange({Banded_Grid_Band_Column, Banded_Grid_Band_Audit})

                ' Each column belongs to the band it is added to, and the order of these Add calls
                ' sets its default left-to-right position within that band.
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_01)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_02)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_03)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_04)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_05)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_06)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_07)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_08)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_09)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_10)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_11)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_12)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_13)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_14)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_15)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_16)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_17)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_18)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_19)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_20)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_21)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_22)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_23)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_24)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_25)
                Banded_Grid_Band_Column.Columns.Add(Choose_Column_View_26)

                Banded_Grid_Band_Audit.Columns.Add(Choose_Column_View_27)
                Banded_Grid_Band_Audit.Columns.Add(Choose_Column_View_28)
                Banded_Grid_Band_Audit.Columns.Add(Choose_Column_View_29)
                Banded_Grid_Band_Audit.Columns.Add(Choose_Column_View_30)

                ' A Nothing result means no saved layout exists for this form and view. In that
                ' case the defaults in the Else branch are used. When a layout is found, none of
                ' those widths, colours or summaries are applied here, so they come only from the
                ' stored layout.
                Dim Grid_Layout As Byte() = Load_Grid_Layout(Name, .Name)
                If Grid_Layout IsNot Nothing Then
                    ' RestoreLayoutFromStream matches saved settings to the columns and bands just
                    ' created, so those must already be in place before this call.
                    Dim ms As New MemoryStream(Grid_Layout)
                    GV_List.RestoreLayoutFromStream(ms) ' Φορτώνει τις ρυθμίσεις στο GridView
                Else
                    ' Band colours are set before the loop because the loop copies each band's
                    ' header colour onto that band's column headers.
                    Banded_Grid_Band_Column.AppearanceHeader.BackColor = Color.Aquamarine
                    Banded_Grid_Band_Audit.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Centres and bolds every band header, then gives each column header its
                    ' band's colour and centred text. The audit columns end up sky blue even while
                    ' their band is hidden.
                    For Band_Index As Integer = 0 To .Bands.Count - 1
                        .Bands(Band_Index).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(Band_Index).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Column_Index As Integer = 0 To .Bands(Band_Index).Columns.Count - 1
                            .Bands(Band_Index).Columns(Column_Index).AppearanceHeader.BackColor = .Bands(Band_Index).AppearanceHeader.BackColor
                            .Bands(Band_Index).Columns(Column_Index).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next Column_Index
                    Next Band_Index

                    ' Widths are scaled by MainForm.X_Ratio and rounded by CInt, which uses
                    ' banker's rounding. For example, with a ratio of 1.25, 70 becomes 87.5, which
                    ' rounds to 88, and 260 becomes 325. Widths are set for hidden columns too, so
                    ' they look right when a user shows them.
                    .Columns("ΜΚ").Width = CInt(70 * MainForm.X_Ratio)
                    .Columns("Ενεργό").Width = CInt(60 * MainForm.X_Ratio)
                    .Columns("Κωδικός").Width = CInt(70 * MainForm.X_Ratio)
                    .Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Περιγραφή").Width = CInt(260 * MainForm.X_Ratio)
                    .Columns("Δεύτερη Περιγραφή").Width = CInt(260 * MainForm.X_Ratio)
                    .Columns("Barcode").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Κωδ. Προμηθευτή").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Προμηθευτής").Width = CInt(240 * MainForm.X_Ratio)
                    .Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Τιμή Αγοράς").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Τιμή Υπερχονδρικής").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Τιμή Χονδρικής").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Τιμή Λιανικής").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Κωδ. Φ.Π.Α").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Φ.Π.Α").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Κωδ. Μονάδας Μέτρησης").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Μονάδα Μέτρησης").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Κωδ. Ομάδας").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Ομάδα").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Κωδ. Υποομάδας").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Υποομάδα").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Κωδ. Οικογένειας").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Οικογένεια").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Κωδ. Υποοικογένειας").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Υποοικογένεια").Width = CInt(110 * MainForm.X_Ratio)

                    .Columns("Κωδικός").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    ' The VAT percentage is right-aligned like a number, while the short code
                    ' columns are centred.
                    .Columns("Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .Columns("Κωδ. Μονάδας Μέτρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Audit widths use the same scaling. The two date columns get 120 units so the
                    ' full date and time fit.
                    .Columns("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Footer count of rows under ΜΚ. With 152 rows, the footer shows "# 152 # ".
                    .Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                    ' Group summaries are cleared first so that only one count item exists. The
                    ' item is attached to the ΜΚ column, so each group footer shows its group's
                    ' count under ΜΚ in the same "# n # " form.
                    GV_List.GroupSummary.Clear()
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Count, "ΜΚ", .Columns("ΜΚ"), "# {0} # "))

                End If
            End With
        Catch ex As Exception
            ' The message names this method and includes the exception text plus the inner
            ' exception's full ToString() when present. Execution then leaves the method, and the
            ' grid keeps whatever was configured before the failure.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException?.ToString() Is Nothing, "", ex.InnerException?.ToString()),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
