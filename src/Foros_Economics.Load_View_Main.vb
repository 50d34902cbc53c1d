' Prepares the economics movement form when it loads. The form's Load handler sets default date
' limits, calls Fr_Load_Row_Filters, rebuilds the banded grid view and then clicks BTN_Refresh, in
' that order. Fr_Arxikopoihsh_View_Main clears GV_List and fills it with thirteen columns in three
' bands. If Load_Grid_Layout returns saved bytes for this form and view, that layout is restored;
' otherwise default colours, widths and footer summaries are applied. Each routine catches its own
' exceptions and shows them in a message box, so one failing step does not stop the steps after
' it.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars

Partial Public Class Foros_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The order matters: the date editors and the grid columns must exist before the refresh click
    ''' at the end runs against them.
    ''' </summary>
    Private Sub Foros_Economics_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            ' Lets pending window messages be handled before the setup calls start.
            Application.DoEvents()

            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()

            ' PerformClick raises the button's Click event, so the first load goes through the
            ' same code as a manual refresh.
            BTN_Refresh.PerformClick()


        Catch ex As Exception

            ' The message names the routine that failed and adds the inner exception's full text
            ' when there is one; the exception is not rethrown, so the form still opens.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Foros_Economics_Load)." & ControlChars.NewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        Try

            RibbonControl1.ShowToolbarCustomizeItem = False

            ' Only empty editors are filled, so dates already set are kept. When run in year Y,
            ' the defaults are 1 January Y and 31 December Y, covering the whole current year.
            If DT_Date_Apo.EditValue Is Nothing Then DT_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            If DT_Date_Ews.EditValue Is Nothing Then DT_Date_Ews.EditValue = New Date(Date.Now.Year, 12, 31)

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.NewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the main grid view from nothing each time it is called, then restores a saved
    ''' layout or applies the defaults.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            Dim BandedView As BandedGridView
            Dim Temp_Layout As Byte()
            Dim Temp_Memory_Stream As Stream

            ' Detaching the data source and clearing the view collection, columns and bands first
            ' means a second call does not duplicate columns or bands.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            ' BandedView only refers to the designer's GV_List, so every setting below changes
            ' GV_List itself.
            BandedView = GV_List

            ' This name is the key passed to Load_Grid_Layout, so renaming it means an earlier
            ' saved layout is no longer found.
            BandedView.Name = "View_Main"
            BandedView.Columns.Clear()
            BandedView.Bands.Clear()

            ' These flags make a saved layout include appearance, visual options, data settings
            ' and format rules, so a restore brings all of them back.
            BandedView.OptionsLayout.StoreAllOptions = True
            BandedView.OptionsLayout.Columns.StoreAppearance = True
            BandedView.OptionsLayout.StoreVisualOptions = True
            BandedView.OptionsLayout.StoreAppearance = True
            BandedView.OptionsLayout.StoreDataSettings = True
            BandedView.OptionsLayout.StoreFormatRules = True

            BandedView.Appearance.FocusedRow.ForeColor = Color.Blue
            BandedView.OptionsPrint.PrintDetails = True
            BandedView.OptionsCustomization.AllowColumnMoving = True

            ' With sorting, filtering and grouping turned off, rows stay in the order the data
            ' source gives them.
            BandedView.OptionsCustomization.AllowSort = False
            BandedView.OptionsCustomization.AllowFilter = False
            BandedView.OptionsCustomization.AllowGroup = False

            BandedView.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
            BandedView.OptionsView.ColumnAutoWidth = False
            BandedView.OptionsView.RowAutoHeight = True
            BandedView.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
            BandedView.OptionsView.ShowFooter = True
            BandedView.OptionsView.ShowGroupPanel = False
            BandedView.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
            BandedView.OptionsView.AllowCellMerge = False
            BandedView.OptionsView.EnableAppearanceEvenRow = True

            BandedView.OptionsMenu.ShowGroupSummaryEditorItem = False
            BandedView.OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
            BandedView.OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
            BandedView.OptionsMenu.EnableFooterMenu = False
            BandedView.OptionsMenu.ShowConditionalFormattingItem = False

            BandedView.OptionsFind.ShowFindButton = False
            BandedView.OptionsFind.AllowFindPanel = False
            BandedView.OptionsFind.ShowCloseButton = False
            BandedView.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
            BandedView.OptionsFind.Behavior = FindPanelBehavior.Search
            BandedView.OptionsFind.ParserKind = FindPanelParserKind.And

            ' The grid is display only; no cell can be edited.
            BandedView.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
            BandedView.OptionsBehavior.Editable = False
            BandedView.OptionsBehavior.ReadOnly = True

            ' Cell selection lets the user mark and copy a block of cells; with CopyColumnHeaders
            ' off, the copied text has no header row.
            BandedView.OptionsSelection.MultiSelect = True
            BandedView.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

            BandedView.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            BandedView.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

            ' Each FieldName must match a field name in the data bound later, and the same strings
            ' are used below to look up columns by name. Change both places together, or the
            ' lookup returns nothing and the catch shows the error.
            Dim band_keyf_eggrafis As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
            Dim band_Date As New BandedGridColumn With {.FieldName = "Ημερομηνία Κίνησης", .Visible = True}
            Dim band_Type As New BandedGridColumn With {.FieldName = "Τύπος", .Visible = True}
            Dim band_Period_Start As New BandedGridColumn With {.FieldName = "Περίοδος (Από)", .Visible = True}
            Dim band_Period_End As New BandedGridColumn With {.FieldName = "Περίοδος (Έως)", .Visible = True}
            ' The comments column uses the Col_Grid_Memo editor, and with RowAutoHeight on, rows
            ' can grow to fit its text.
            Dim band_Comments As New BandedGridColumn With {.FieldName = "Σχόλια Κίνησης", .Visible = True, .ColumnEdit = Col_Grid_Memo}

            band_Date.DisplayFormat.FormatType = FormatType.DateTime
            band_Date.DisplayFormat.FormatString = "dd/MM/yyyy"
            band_Period_Start.DisplayFormat.FormatType = FormatType.DateTime
            band_Period_Start.DisplayFormat.FormatString = "dd/MM/yyyy"
            band_Period_End.DisplayFormat.FormatType = FormatType.DateTime
            band_Period_End.DisplayFormat.FormatString = "dd/MM/yyyy"

            Dim band_Debit As New BandedGridColumn With {.FieldName = "Χρέωση", .Visible = True}
            Dim band_Credit As New BandedGridColumn With {.FieldName = "Πίστωση", .Visible = True}
            Dim band_Balance As New BandedGridColumn With {.FieldName = "Προοδευτικό Υπόλοιπο", .Visible = True}

            band_Debit.DisplayFormat.FormatType = FormatType.Numeric
            ' Money values get group separators, two decimals and a euro sign. For example, 1234.5
            ' shows as 1,234.50 € in a culture that uses commas for thousands.
            band_Debit.DisplayFormat.FormatString = "#,0.00 €"
            band_Credit.DisplayFormat.FormatType = FormatType.Numeric
            band_Credit.DisplayFormat.FormatString = "#,0.00 €"
            band_Balance.DisplayFormat.FormatType = FormatType.Numeric
            band_Balance.DisplayFormat.FormatString = "#,0.00 €"

            Dim band_Reg_Date As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim band_Reg_User As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim band_Mod_Date As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
            Dim band_Mod_User As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

            band_Reg_Date.DisplayFormat.FormatType = FormatType.DateTime
            band_Reg_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            band_Mod_Date.DisplayFormat.FormatType = FormatType.DateTime
            band_Mod_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            ' Bands are placed left to right by VisibleIndex: movement details, then financial
            ' figures, then record details.
            Dim band_Sub_1 As New GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
            Dim band_Sub_2 As New GridBand With {.Caption = "Στοιχεία Οικονομικών", .Name = "Στοιχεία Οικονομικών", .VisibleIndex = 1}
            Dim band_Sub_3 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = True}

            band_Sub_1.ImageOptions.Image = My.Resources.grid_16x16
            band_Sub_2.ImageOptions.Image = My.Resources.currency_16x16
            band_Sub_3.ImageOptions.Image = My.Resources.Record_Info_16x16

            ' The view is put back into the grid's view collection before its bands and columns
            ' are attached.
            Grid_List.ViewCollection.Add(BandedView)

            BandedView.Bands.AddRange({band_Sub_1, band_Sub_2, band_Sub_3})

            band_Sub_1.Columns.Add(band_keyf_eggrafis)
            band_Sub_1.Columns.Add(band_Date)
            band_Sub_1.Columns.Add(band_Type)
            band_Sub_1.Columns.Add(band_Period_Start)
            band_Sub_1.Columns.Add(band_Period_End)
            band_Sub_1.Columns.Add(band_Comments)

            band_Sub_2.Columns.Add(band_Debit)
            band_Sub_2.Columns.Add(band_Credit)
            band_Sub_2.Columns.Add(band_Balance)

            band_Sub_3.Columns.Add(band_Reg_Date)
            band_Sub_3.Columns.Add(band_Reg_User)
            band_Sub_3.Columns.Add(band_Mod_Date)
            band_Sub_3.Columns.Add(band_Mod_User)

            ' Load_Grid_Layout returns either the saved layout bytes for this form and view, or
            ' Nothing.
            Temp_Layout = Load_Grid_Layout(Me.Name, BandedView.Name)

            If Temp_Layout IsNot Nothing Then
                ' A restored layout replaces the defaults in the Else branch. That branch is the
                ' only place the footer summaries are created, so after a restore they come only
                ' from the saved layout.
                Temp_Memory_Stream = New MemoryStream(Temp_Layout)
                BandedView.RestoreLayoutFromStream(Temp_Memory_Stream)
            Else

                band_Sub_1.AppearanceHeader.BackColor = Color.Aquamarine
                band_Sub_2.AppearanceHeader.BackColor = Color.SkyBlue
                band_Sub_3.AppearanceHeader.BackColor = Color.PaleTurquoise

                ' Band headers are centred and bold. Each column header takes its band's
                ' background colour, so the columns of one band share that colour.
                For i As Integer = 0 To BandedView.Bands.Count - 1

                    BandedView.Bands.Item(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    BandedView.Bands.Item(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold

                    For j As Integer = 0 To BandedView.Bands.Item(i).Columns.Count - 1

                        BandedView.Bands.Item(i).Columns.Item(j).AppearanceHeader.BackColor = BandedView.Bands.Item(i).AppearanceHeader.BackColor
                        BandedView.Bands.Item(i).Columns.Item(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                    Next

                Next

                ' Widths are in pixels scaled by MainForm.X_Ratio. With a ratio of 1.5, the
                ' 60-pixel code column becomes 90 and the 130-pixel type column becomes 195; CInt
                ' rounds any fraction to the nearest integer.
                BandedView.Columns.Item("Κωδ.").Width = CInt(60 * MainForm.X_Ratio)

                BandedView.Columns.Item("Ημερομηνία Κίνησης").Width = CInt(80 * MainForm.X_Ratio)

                BandedView.Columns.Item("Περίοδος (Από)").Width = CInt(80 * MainForm.X_Ratio)
                BandedView.Columns.Item("Περίοδος (Έως)").Width = CInt(80 * MainForm.X_Ratio)
                BandedView.Columns.Item("Τύπος").Width = CInt(130 * MainForm.X_Ratio)

                BandedView.Columns.Item("Σχόλια Κίνησης").Width = CInt(350 * MainForm.X_Ratio)

                BandedView.Columns.Item("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                BandedView.Columns.Item("Ημερομηνία Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                BandedView.Columns.Item("Περίοδος (Από)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                BandedView.Columns.Item("Περίοδος (Έως)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                BandedView.Columns.Item("Χρέωση").Width = CInt(110 * MainForm.X_Ratio)
                BandedView.Columns.Item("Πίστωση").Width = CInt(110 * MainForm.X_Ratio)
                BandedView.Columns.Item("Προοδευτικό Υπόλοιπο").Width = CInt(110 * MainForm.X_Ratio)

                BandedView.Columns.Item("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                BandedView.Columns.Item("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                BandedView.Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                BandedView.Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                BandedView.Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                BandedView.Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' The footer counts the rows through the code column, shown as "# 12 # " for
                ' twelve rows. Debit and credit are summed, so a total of 1500 shows as 1,500.00
                ' €. The running-balance column gets no summary.
                BandedView.Columns.Item("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Count, "Κωδ.", "# {0} # "))
                BandedView.Columns.Item("Χρέωση").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                BandedView.Columns.Item("Πίστωση").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Πίστωση", "{0:0,#.00} € "))

            End If

        Catch ex As Exception

            ' Any failure while building the view, such as a column lookup by a name that was
            ' never added, ends up here and leaves the view partly configured.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.NewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)

        End Try

    End Sub

End Class
