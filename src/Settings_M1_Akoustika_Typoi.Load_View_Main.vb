' Builds this form's grid: the Load handler applies default settings, then the row filters, then
' rebuilds the banded main view, and finally clicks the refresh button so data loads only after
' the view and its columns exist. Fr_Arxikopoihsh_View_Main empties the grid, recreates three
' bands with their columns, and then either restores a layout saved as a byte array or applies
' default header colours, widths, alignment and count summaries. The checkbox repository item is
' registered in Fr_Load_Defaults before the view columns that use it are built. Fr_Load_Defaults
' and Fr_Arxikopoihsh_View_Main each catch their own exceptions and show a Greek error box, so a
' failure in either of them does not stop the later steps of the load.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Settings_M1_Akoustika_Typoi
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Φόρμα"

    ''' <summary>
    ''' Load runs the setup steps in a fixed order: defaults, filters and view construction, then
    ''' the data refresh. The refresh comes last because the columns must be defined before rows are
    ''' bound to them.
    ''' </summary>
    Private Sub Settings_M1_Akoustika_Typoi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' DoEvents processes pending window messages before the setup work starts.
            System.Windows.Forms.Application.DoEvents()

            '---------------------------------------------------------------------------------------------------------
            '--------------------------------------ΑΡΧΙΚΕΣ ΡΥΘΜΙΣΕΙΣ-------------------------------------------------
            Call Fr_Load_Defaults()
            '---------------------------------------------------------------------------------------------------------

            '---------------------------------------------------------------------------------------------------------
            '-------------------------------------ΡΥΘΜΙΣΕΙΣ ΦΙΛΤΡΩΝ--------------------------------------------------
            Call Fr_Load_Row_Filters()
            '---------------------------------------------------------------------------------------------------------

            '----------------------------------------------------------------------------------------------------------
            '--------------------------------------BAND VIEWS ΡΥΘΜΙΣΕΙΣ-------------------------------------------------
            Call Fr_Arxikopoihsh_View_Main()
            '----------------------------------------------------------------------------------------------------------

            '-------------------------------------------Ενεργοποίηση Αρχικού Φόρτωμα Δεδομένων---------------------------------------------
            BTN_Refresh.PerformClick()
            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

        Catch ex As Exception

            ' The error text gives only the message of the outer exception, but the full ToString
            ' of any inner exception, which includes its stack trace.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Typoi_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Sets form-level options and prepares the shared image checkbox editor that three columns of
    ''' the main view use.
    ''' </summary>
    Private Sub Fr_Load_Defaults()

        Try

            '--------------Ανενεργό το κουμπί ΚΑΤΑΣΤΑΣΗ--------------
            RibbonControl1.ShowToolbarCustomizeItem = False
            '----------------------------------------------------------------

            '------------------Ορισμός Εικόνων για τα κελλιά CHECKBOX---------------------
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            ' With a Custom style the three images replace the standard check glyphs. Checked
            ' shows apply, unchecked shows cancel, and the grayed image appears for the
            ' indeterminate state.
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
            ' Registering the item in the grid's RepositoryItems places the editor in the grid's
            ' own collection before Fr_Arxikopoihsh_View_Main assigns it as ColumnEdit.
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)
            '----------------------------------------------------------------------------

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                               "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds GV_List from scratch each time it is called, so calling it again does not duplicate
    ''' bands or columns. Saved user layouts win over the built-in defaults.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            '---------------------------------------------------------------------------------------------
            '---------------------------------ΓΕΝΙΚΟ VIEW-------------------------------------------------
            Grid_List.DataSource = Nothing
            ' Unbinding and clearing the view collection first leaves the grid with no view.
            ' GV_List is added back later, once its bands are built, so nothing from an earlier
            ' build remains attached.
            Grid_List.ViewCollection.Clear()
            '-------------------------------------------------------------------------------------------

            With GV_List

                '-----------------------------------------------------------------------------------------
                '-----------------------------------VIEW ΤΙΤΛΟΙ----------------------------------------
                .Name = "View_Main"
                ' The view name set just above, together with the form name, is the key used at
                ' the end to look up a saved layout. Clearing columns and bands lets this method
                ' run more than once without duplicates.
                .Columns.Clear()
                .Bands.Clear()
                '-----------------------------------------------------------------------------------------

                '------------------------------ΡΥΘΜΙΣΕΙΣ VIEW----------------------------------------------
                'Στο True θα αποθηκεύουν όλες οι ρυθμίσεις μεγέθους, εμφάνισης και θέσης
                .OptionsLayout.StoreAllOptions = True

                'Στο True θα αποθηκεύουν τα χρώματα, η γραμματοσειρά και άλλα των κολόνων
                .OptionsLayout.Columns.StoreAppearance = True

                'Στο True θα αποθηκεύονται τα visual options
                .OptionsLayout.StoreVisualOptions = True

                'Στο True θα αποθηκεύονται τα χρώματα, η γραμματοσειρά και άλλα των views
                .OptionsLayout.StoreAppearance = True

                'Στο True θα αποθηκεύονται τα layoutSettings (XtraCharts, χρώμα γραμμής πλέγματος)
                .OptionsLayout.StoreDataSettings = True

                'Στο True θα αποθηκεύονται και οι ρυθμίσεις υπό συνθήκη μορφοποίησης
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsPrint.PrintDetails = True 'Να εκτυπώνονται όλα τα fieldNames
                '------------------------------------------------------------------------------------------------------

                '----------------------------------Προσαρμογή Πινακα----------------------------------------------------------------------
                .OptionsCustomization.AllowColumnMoving = True 'Μετακίνηση Στηλών
                .OptionsCustomization.AllowSort = True 'Ταξινόμηση
                .OptionsCustomization.AllowFilter = False 'Δυνατότητα Φίλτρου
                .OptionsCustomization.AllowGroup = True 'Δυνατοτητα ομαδοποιησης
                '-----------------------------------------------------------------------------------------------------------

                '-------------Ρυθμίσεις Εμφάνισης-------------------------------------------------------
                'To κουμπάκι επιλογών της στήλης θα εμφανίζονται μόνο μέσα στις στήλες
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' Because this is False, columns keep the explicit widths set below and the grid
                ' scrolls horizontally instead of squeezing columns to fit.
                .OptionsView.ColumnAutoWidth = False 'Αυτόματη προσαρμογή των πλατών των στηλών στο πλάτος του πίνακα
                .OptionsView.RowAutoHeight = True 'Αυτόματη προσαρμογή του ύψους των γραμμών ώστε να ανταποκρίνονται με το περιεχόμενο
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True 'Αυτόματο Ύψος Στηλών

                .OptionsView.ShowFooter = True 'Να εμφανίζονται τα αθροίσματα υποσέλιδου στο grid

                '-------Group-------
                .OptionsView.ShowGroupPanel = True 'Εμφάνιση μπαρας ομαδοποιησης
                ' Group footers holding the per-group count appear only while a group is expanded.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded 'Να εμφανίζεται το άθροισμα και στα υπο-αθροίσματα
                '-------------------
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True 'Χρώμα Εναλλάξ γραμμών στο Grid
                '-----------------------------------------------------------------------------------------------------------

                '-----------------------------Ρυθμίσεις Αποτελεσμάτων View & Φόρμας-------------------------------------------
                .OptionsMenu.ShowGroupSummaryEditorItem = False 'Να ΜΗΝ εμφανίζεται το Σύντομο Μενού των αθροισμάτων των Ομαδοποιήσεων
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False 'Να ΜΗΝ εμφανίζεται η επιλογή προσθήκης αθροίσματος
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False

                .OptionsMenu.EnableFooterMenu = False 'Απενεργοποίηση εμφάνισης συντομού μενού στα αποτελέσματα της στήλης (footer)
                .OptionsMenu.ShowConditionalFormattingItem = False 'Απενεργοποίηση εμφάνισης Προσθήκης κριτηρίου μορφοποίησης στη μορφοποίηση υπο-συνθήκης της Γραμμής Αθροίσματος

                '---Ρυθμίσεις Αναζήτησης σε Grid---
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Filter
                .OptionsFind.ParserKind = FindPanelParserKind.Mixed
                '----------------------------------

                '---Ρυθμίσεις Επεξεργασίας---
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Cells cannot be edited in place, but cell-level multi-selection still lets the
                ' user select a range for copying.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = False

                .OptionsSelection.MultiSelect = True
                ' CellSelect lets a selection cover a rectangular block of cells rather than only
                ' whole rows.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                '----------------------------------

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False 'Αντιγραφή χωρίς τα fieldNames
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                '-------------------------ΟΡΙΣΜΟΣ ΟΜΑΔΩΝ--------------------------------------------------------------------------------------------------------
                Dim Group_Main As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Each FieldName must match a column name in the data source bound later by the
                ' refresh. The code column "Κωδ." also drives the count summaries.
                Dim Group_Main_2 As New BandedGridColumn With {.FieldName = "Στυλ", .Visible = True}
                Dim Group_Main_2_2 As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                ' This is an unbound Object column shown through a PictureEdit. Its cell values
                ' come from the view's unbound-data handling rather than from a bound field.
                Dim Group_Main_2_3 As New BandedGridColumn With {.FieldName = "Εικόνα", .Visible = True, .ColumnEdit = Grid_PictureEdit, .UnboundType = DevExpress.Data.UnboundColumnType.Object}
                Dim Group_Main_2_4 As New BandedGridColumn With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim Group_Main_2_5 As New BandedGridColumn With {.FieldName = "Τιμολόγηση Είδους ERP", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                ' The key column is created hidden, so it stays part of the view and its layout
                ' but is not shown unless the user or a saved layout makes it visible.
                Dim Group_Main_2_6 As New BandedGridColumn With {.FieldName = "ΜΚ Είδους Τιμολόγησης", .Visible = False}
                Dim Group_Main_2_7 As New BandedGridColumn With {.FieldName = "Κωδ. Είδους Τιμολόγησης", .Visible = True}
                Dim Group_Main_2_8 As New BandedGridColumn With {.FieldName = "Περιγραφή Είδους Τιμολόγησης", .Visible = True}
                Dim Group_Main_2_9 As New BandedGridColumn With {.FieldName = "Έκπτωση", .Visible = True}
                Dim Group_Main_2_10 As New BandedGridColumn With {.FieldName = "Υποχρεωτική Επιλογή Υλικού", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                ' P2 shows the numeric discount as a percentage with two decimals. For example, a
                ' stored 0.15 displays as 15.00%, with the symbol placed according to the current
                ' culture.
                Group_Main_2_9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : Group_Main_2_9.DisplayFormat.FormatString = "P2"
                Dim Group_Main_3 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Group_Main_4 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Group_Main_5 As New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                Dim Group_Main_6 As New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}
                ' Both record dates use a 24-hour format with seconds, for example 05/03/2021
                ' 14:07:09.
                Group_Main_3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime : Group_Main_3.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Group_Main_5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime : Group_Main_5.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex 0, 1 and 2 fixes the left-to-right order of the type data, B2B
                ' order settings and record info bands.
                Dim Group_Band_1 As New GridBand With {.Caption = "Στοιχεία Τύπων", .Name = "Στοιχεία Τύπων", .VisibleIndex = 0}
                Dim Group_Band_2 As New GridBand With {.Caption = "Ρυθμίσεις Παραγγελιών B2B", .Name = "Ρυθμίσεις Παραγγελιών B2B", .VisibleIndex = 1}
                Dim Group_Band_3 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2}

                Group_Band_1.ImageOptions.Image = My.Resources.ekmageia_typoi_16x16
                Group_Band_2.ImageOptions.Image = My.Resources.boorder_16x16
                Group_Band_3.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view has to be put back into the collection emptied at the start before
                ' bands and columns are attached and a layout is restored.
                Grid_List.ViewCollection.Add(GV_List) 'Λόγω συνένωσης
                GV_List.Bands.AddRange(New GridBand() {Group_Band_1, Group_Band_2, Group_Band_3}) 'Οι "ομάδες"
                ' Each column sits under the band it is added to, and within a band the order of
                ' these Add calls sets the left-to-right column order.
                Group_Band_1.Columns.Add(Group_Main)
                Group_Band_1.Columns.Add(Group_Main_2)
                Group_Band_1.Columns.Add(Group_Main_2_2)
                Group_Band_1.Columns.Add(Group_Main_2_3)
                Group_Band_1.Columns.Add(Group_Main_2_4)

                Group_Band_2.Columns.Add(Group_Main_2_5)
                Group_Band_2.Columns.Add(Group_Main_2_6)
                Group_Band_2.Columns.Add(Group_Main_2_7)
                Group_Band_2.Columns.Add(Group_Main_2_8)
                Group_Band_2.Columns.Add(Group_Main_2_9)
                Group_Band_2.Columns.Add(Group_Main_2_10)

                Group_Band_3.Columns.Add(Group_Main_3)
                Group_Band_3.Columns.Add(Group_Main_4)
                Group_Band_3.Columns.Add(Group_Main_5)
                Group_Band_3.Columns.Add(Group_Main_6)
                '---------------------------------------------------------------------------------------------------------------------------------------------------

                '------------Καταχώρηση τυχόν αποθηκευμένης ρύθμισης---------------------
                Dim Grid_Options() As Byte = Load_Grid_Layout(Me.Name, .Name)

                ' A saved layout carries widths, appearance, summaries and format rules, because
                ' the StoreAll, StoreAppearance and StoreFormatRules options are set above. The
                ' defaults in the Else branch therefore apply only when nothing has been saved for
                ' this form and view.
                If Grid_Options IsNot Nothing Then

                    ' The stored bytes are wrapped in a stream because RestoreLayoutFromStream
                    ' reads the layout from a stream rather than from a byte array.
                    Dim Stream_Options As New IO.MemoryStream(Grid_Options)
                    .RestoreLayoutFromStream(Stream_Options)

                Else

                    '-------------------------------ΧΡΩΜΑΤΑ ΕΠΙΚΕΦΑΛΙΔΩΝ ΟΜΑΔΩΝ ΚΑΙ ΣΤΗΛΩΝ---------------------------------------------------------------
                    Group_Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Band header colours are set before the loop below, which copies each band's
                    ' colour to its column headers.
                    Group_Band_2.AppearanceHeader.BackColor = Color.SkyBlue
                    Group_Band_3.AppearanceHeader.BackColor = Color.LightBlue

                    ' The loop walks every band and then every column inside it, so each column
                    ' header gets its band's background and centred text. For example, all five
                    ' columns of the first band become Aquamarine.
                    For i = 0 To .Bands.Count - 1

                        .Bands.Item(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands.Item(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For ii = 0 To .Bands.Item(i).Columns.Count - 1

                            ' This reads the band's colour after it was set above, so the colour
                            ' must be assigned before the loop runs.
                            .Bands.Item(i).Columns.Item(ii).AppearanceHeader.BackColor = .Bands.Item(i).AppearanceHeader.BackColor
                            .Bands.Item(i).Columns.Item(ii).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        Next

                    Next
                    '--------------------------------------------------------------------------------------------------------------------------------------------

                    '------------------------------ΠΛΑΤΗ ΣΤΗΛΩΝ---------------------------------------------------------------------------------------------
                    .Columns.Item("Κωδ.").Width = 70 * MainForm.X_Ratio
                    ' Every default width is a base pixel value multiplied by MainForm.X_Ratio, so
                    ' columns scale with the main form's horizontal ratio. For example, a ratio of
                    ' 1.5 turns the 100 of the style column into 150.
                    .Columns.Item("Στυλ").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Περιγραφή").Width = 150 * MainForm.X_Ratio
                    .Columns.Item("Εικόνα").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Ενεργό").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Τιμολόγηση Είδους ERP").Width = 80 * MainForm.X_Ratio
                    ' The hidden key column still gets a width, which applies if it is later made
                    ' visible.
                    .Columns.Item("ΜΚ Είδους Τιμολόγησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Κωδ. Είδους Τιμολόγησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Περιγραφή Είδους Τιμολόγησης").Width = 200 * MainForm.X_Ratio
                    .Columns.Item("Έκπτωση").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Υποχρεωτική Επιλογή Υλικού").Width = 80 * MainForm.X_Ratio

                    ' The invoicing item key and code cells are centred, while the other text
                    ' columns keep the default alignment.
                    .Columns.Item("ΜΚ Είδους Τιμολόγησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Κωδ. Είδους Τιμολόγησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns.Item("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '--------------------------------------------------------------------------------------------------------------------------------------------

                    '------------------------------------------ΠΛΗΘΟΣ ΕΓΓΡΑΦΩΝ ΤΟΥ VIEW----------------------------------------------------------------------------------------------
                    .Columns.Item("Κωδ.").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    ' Clearing the group summaries first keeps the two count items below from
                    ' being added a second time. The footer item just above shows the total row
                    ' count under the code column, for example "# 12 # " for 12 rows.
                    .GroupSummary.Clear()
                    ' This group count is tied to the code column, so each group footer shows it
                    ' under that column in the same "# n # " format.
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Count, "Κωδ.", .Columns.Item("Κωδ."), "# {0} # "))

                    ' This second group count has no column assigned. It therefore appears in the
                    ' group row text, for example " [Σύνολο Τύπων = 4 ] " for a group of four
                    ' rows.
                    Dim Count_Items_View As New GridGroupSummaryItem

                    With Count_Items_View
                        .FieldName = "Κωδ."
                        .DisplayFormat = " [Σύνολο Τύπων = {0} ] "
                        .SummaryType = SummaryItemType.Count
                    End With

                    ' After this call the view has two group summaries, both counting "Κωδ." but
                    ' shown in different places.
                    .GroupSummary.AddRange(New GridSummaryItem() {Count_Items_View})
                    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                End If

            End With

        Catch ex As Exception

            ' As in the other handlers, the error is reported in a message box and not rethrown,
            ' so Load goes on to click the refresh button even if building the view fails.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

End Class
