' Builds the banded grid view for this form's main list and reloads that list when the user asks.
' Fr_Arxikopoihsh_View_Main empties the grid and creates four bands with their columns. Each
' column is keyed by a Greek field name that the bound data must match. It then restores a saved
' layout looked up by form name and view name, or, when none exists, applies default colours,
' widths, alignment and footer summaries. The refresh button shows a wait form, reruns
' Fr_Load_SQL_Query and then Fr_Updates_Footer_Texts, and makes sure the wait form is closed when
' it finishes.
Imports DevExpress.Utils
Imports DevExpress.XtraDataLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient

Partial Public Class Fpa_Economics
#Region "Αρχικοποίηση Προβολών"
    ''' <summary>
    ''' Rebuilds GV_List from nothing each time it runs. Because the data source is cleared, the
    ''' grid shows no rows until data is bound again after this call.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Unbinding and removing the view, then clearing columns and bands, means a repeated
            ' call starts empty instead of adding a second copy of every band and column.
            Me.Grid_List.DataSource = Nothing
            Me.Grid_List.ViewCollection.Clear()
            With Me.GV_List
                ' This name is passed with Me.Name to Load_Grid_Layout below. Renaming it means a
                ' previously saved layout is no longer found, and the defaults are used.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags decide what a saved layout carries: appearance, visual
                ' options, data settings and format rules, not just column order and width.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                ' Sorting, filtering and grouping are turned off, so rows keep the order in which
                ' they were bound.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                ' The grid is read-only. Multi-select in cell mode lets users mark ranges of
                ' cells. Copied text leaves out column headers.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                ' Bands are ordered by VisibleIndex 0 to 3. Each band's Name equals its caption,
                ' which is how the band is identified when a layout is restored.
                Dim GB_Movement_Records_Info As New GridBand With {
                    .Caption = "Στοιχεία Κίνησης",
                    .Name = "Στοιχεία Κίνησης",
                    .VisibleIndex = 0
                }
                Dim GB_Financial_Info As New GridBand With {
                    .Caption = "Στοιχεία Οικονομικών",
                    .Name = "Στοιχεία Οικονομικών",
                    .VisibleIndex = 1
                }
                Dim GB_Vat_Info As New GridBand With {
                    .Caption = "Υπολογισμός Φ.Π.Α Από ERP",
                    .Name = "Υπολογισμός Φ.Π.Α Από ERP",
                    .VisibleIndex = 2
                }
                Dim GB_Records_Info As New GridBand With {
                    .Caption = "Στοιχεία Εγγραφής",
                    .Name = "Στοιχεία Εγγραφής",
                    .VisibleIndex = 3,
                    .Visible = True
                }
                GB_Movement_Records_Info.ImageOptions.Image = My.Resources.grid_16x16
                GB_Financial_Info.ImageOptions.Image = My.Resources.currency_16x16
                GB_Vat_Info.ImageOptions.Image = My.Resources.currency_16x16
                GB_Records_Info.ImageOptions.Image = My.Resources.Record_Info_16x16
                ' The view is added back to the grid, and then the four bands are attached in
                ' display order.
                Me.Grid_List.ViewCollection.Add(GV_List)
                GV_List.Bands.AddRange({GB_Movement_Records_Info, GB_Financial_Info, GB_Vat_Info, GB_Records_Info})
                ' Each FieldName must match a column name in the bound data exactly, including
                ' Greek letters, dots and brackets. A column whose name does not match stays
                ' empty.
                Dim Col_Product_Code As New BandedGridColumn With {
                    .FieldName = "Κωδ.",
                    .Visible = True
                }
                Dim Col_Product_Trans_Date As New BandedGridColumn With {
                    .FieldName = "Ημερομηνία Κίνησης",
                    .Visible = True
                }
                Dim Col_Product_Trans_Type As New BandedGridColumn With {
                    .FieldName = "Τύπος",
                    .Visible = True
                }
                Dim Col_Product_Trans_FPeriod As New BandedGridColumn With {
                    .FieldName = "Περίοδος (Από)",
                    .Visible = True
                }
                Dim Col_Product_Trans_TPeriod As New BandedGridColumn With {
                    .FieldName = "Περίοδος (Έως)",
                    .Visible = True
                }
                ' Notes use the Col_Grid_Memo editor. With RowAutoHeight on, a row grows tall
                ' enough to show long multi-line notes.
                Dim Col_Product_Trans_Notes As New BandedGridColumn With {
                    .FieldName = "Σχόλια Κίνησης",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Memo
                }
                ' Transaction and period dates show the day first, with a two-digit day and month
                ' and a four-digit year, and no time part.
                Col_Product_Trans_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_Product_Trans_Date.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_Product_Trans_FPeriod.DisplayFormat.FormatType = FormatType.DateTime
                Col_Product_Trans_FPeriod.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_Product_Trans_TPeriod.DisplayFormat.FormatType = FormatType.DateTime
                Col_Product_Trans_TPeriod.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Col_Financial_Debit As New BandedGridColumn With {
                    .FieldName = "Χρέωση",
                    .Visible = True
                }
                Dim Col_Financial_Credit As New BandedGridColumn With {
                    .FieldName = "Πίστωση",
                    .Visible = True
                }
                Dim Col_Financial_ProgBalance As New BandedGridColumn With {
                    .FieldName = "Προοδευτικό Υπόλοιπο",
                    .Visible = True
                }
                ' "#,0.00 €" groups thousands and keeps two decimals. For example, 1234.5 shows as
                ' 1,234.50 € with the group and decimal marks of the current culture.
                Col_Financial_Debit.DisplayFormat.FormatType = FormatType.Numeric
                Col_Financial_Debit.DisplayFormat.FormatString = "#,0.00 €"
                Col_Financial_Credit.DisplayFormat.FormatType = FormatType.Numeric
                Col_Financial_Credit.DisplayFormat.FormatString = "#,0.00 €"
                Col_Financial_ProgBalance.DisplayFormat.FormatType = FormatType.Numeric
                Col_Financial_ProgBalance.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Vat_Sales As New BandedGridColumn With {
                    .FieldName = "Φ.Π.Α Πωλήσεων",
                    .Visible = True
                }
                Dim Col_Vat_Purch As New BandedGridColumn With {
                    .FieldName = "Φ.Π.Α Αγορών",
                    .Visible = True
                }
                Dim Col_Vat_Yield As New BandedGridColumn With {
                    .FieldName = "Φ.Π.Α Απόδοσης",
                    .Visible = True
                }
                Col_Vat_Sales.DisplayFormat.FormatType = FormatType.Numeric
                Col_Vat_Sales.DisplayFormat.FormatString = "#,0.00 €"
                Col_Vat_Purch.DisplayFormat.FormatType = FormatType.Numeric
                Col_Vat_Purch.DisplayFormat.FormatString = "#,0.00 €"
                Col_Vat_Yield.DisplayFormat.FormatType = FormatType.Numeric
                Col_Vat_Yield.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Record_Creation_Date As New BandedGridColumn With {
                    .FieldName = "Ημ. Καταχώρησης",
                    .Visible = True
                }
                Dim Col_Record_Creation_User As New BandedGridColumn With {
                    .FieldName = "Χρήστης Καταχώρησης",
                    .Visible = True
                }
                Dim Col_Record_Last_Edit_Date As New BandedGridColumn With {
                    .FieldName = "Ημ. Τελευταίας Τροποποίησης",
                    .Visible = True
                }
                ' Unlike every other column, the last-edit user column starts hidden. A restored
                ' layout can still set its visibility.
                Dim Col_Record_Last_Edit_User As New BandedGridColumn With {
                    .FieldName = "Χρήστης Τελευταίας Τροποποίησης",
                    .Visible = False
                }
                ' Audit dates keep the time to the second on a 24-hour clock, unlike the date-only
                ' transaction columns.
                Col_Record_Creation_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_Record_Creation_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Record_Last_Edit_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_Record_Last_Edit_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                ' Columns must belong to their bands before the layout is restored, so
                ' RestoreLayoutFromStream has existing columns to apply the saved settings to.
                GB_Movement_Records_Info.Columns.Add(Col_Product_Code)
                GB_Movement_Records_Info.Columns.Add(Col_Product_Trans_Date)
                GB_Movement_Records_Info.Columns.Add(Col_Product_Trans_Type)
                GB_Movement_Records_Info.Columns.Add(Col_Product_Trans_FPeriod)
                GB_Movement_Records_Info.Columns.Add(Col_Product_Trans_TPeriod)
                GB_Movement_Records_Info.Columns.Add(Col_Product_Trans_Notes)
                GB_Financial_Info.Columns.Add(Col_Financial_Debit)
                GB_Financial_Info.Columns.Add(Col_Financial_Credit)
                GB_Financial_Info.Columns.Add(Col_Financial_ProgBalance)
                GB_Vat_Info.Columns.Add(Col_Vat_Sales)
                GB_Vat_Info.Columns.Add(Col_Vat_Purch)
                GB_Vat_Info.Columns.Add(Col_Vat_Yield)
                GB_Records_Info.Columns.Add(Col_Record_Creation_Date)
                GB_Records_Info.Columns.Add(Col_Record_Creation_User)
                GB_Records_Info.Columns.Add(Col_Record_Last_Edit_Date)
                GB_Records_Info.Columns.Add(Col_Record_Last_Edit_User)
                Dim Layout_Stream As IO.MemoryStream
                ' A Nothing result means no layout is stored for this form and view pair, which
                ' sends control to the default styling branch.
                Dim UserLayout() As Byte = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                ' Only one branch runs. When a saved layout exists, none of the default colours,
                ' widths, alignments or footer summaries in the Else part are applied here; all of
                ' them come from the restored layout.
                If UserLayout IsNot Nothing Then
                    Layout_Stream = New IO.MemoryStream(UserLayout)
                    .RestoreLayoutFromStream(Layout_Stream)
                Else
                    ' Each band gets its own header colour. The loop below copies it to that
                    ' band's column headers.
                    GB_Movement_Records_Info.AppearanceHeader.BackColor = Color.Aquamarine
                    GB_Financial_Info.AppearanceHeader.BackColor = Color.SkyBlue
                    GB_Vat_Info.AppearanceHeader.BackColor = Color.Yellow
                    GB_Records_Info.AppearanceHeader.BackColor = Color.PaleTurquoise
                    ' Walks every band and every column inside it. Band headers are centred and
                    ' bold, and column headers take the band's colour and are centred, so a band
                    ' and its columns read as one block.
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' Widths are scaled by MainForm.X_Ratio and rounded by CInt, which rounds
                    ' halves to even. With a ratio of 1.25, this column gets 60 × 1.25 = 75. The
                    ' type column gets 130 × 1.25 = 162.5, which rounds to 162.
                    Col_Product_Code.Width = CInt(60 * MainForm.X_Ratio)
                    Col_Product_Trans_Date.Width = CInt(80 * MainForm.X_Ratio)
                    Col_Product_Trans_FPeriod.Width = CInt(80 * MainForm.X_Ratio)
                    Col_Product_Trans_TPeriod.Width = CInt(80 * MainForm.X_Ratio)
                    Col_Product_Trans_Type.Width = CInt(130 * MainForm.X_Ratio)
                    Col_Product_Trans_Notes.Width = CInt(350 * MainForm.X_Ratio)
                    ' Only the code and date cells are centred. Text and amount cells keep their
                    ' default alignment.
                    Col_Product_Code.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Product_Trans_Date.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Product_Trans_FPeriod.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Product_Trans_TPeriod.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Financial_Debit.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Financial_Credit.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Financial_ProgBalance.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Vat_Sales.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Vat_Purch.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Vat_Yield.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Record_Creation_Date.Width = CInt(120 * MainForm.X_Ratio)
                    Col_Record_Creation_User.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Record_Last_Edit_Date.Width = CInt(120 * MainForm.X_Ratio)
                    Col_Record_Last_Edit_User.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Record_Creation_Date.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Record_Last_Edit_Date.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    ' The footer under the code column counts rows. With 42 rows it shows "# 42 #
                    ' ".
                    With Col_Product_Code.Summary
                        .Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    End With
                    ' Debit, credit and the three VAT columns get footer sums with two decimals
                    ' and a euro sign. The running-balance column gets no summary.
                    With Col_Financial_Debit.Summary
                        .Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                    End With
                    With Col_Financial_Credit.Summary
                        .Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση", "{0:0,#.00} € "))
                    End With
                    With Col_Vat_Sales.Summary
                        .Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Πωλήσεων", "{0:0,#.00} € "))
                    End With
                    With Col_Vat_Purch.Summary
                        .Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Αγορών", "{0:0,#.00} € "))
                    End With
                    With Col_Vat_Yield.Summary
                        .Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Απόδοσης", "{0:0,#.00} € "))
                    End With
                End If
            End With
        Catch ex As Exception
            ' Any failure while building is reported with its message and any inner exception. The
            ' view may be left partly built, with whatever bands and columns were added before the
            ' error.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Κουμπί Manual Ανανέωσης"
    ''' <summary>
    ''' Manual refresh: reloads the list data and then updates the footer texts, with a wait form
    ''' shown while it works.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The visibility check stops a second show call if a wait form is already on screen,
            ' for example one opened by an earlier step.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            ' The reload runs first, so Fr_Updates_Footer_Texts works on the freshly loaded data.
            Call Fr_Load_SQL_Query()
            Call Fr_Updates_Footer_Texts()
        Catch ex As Exception
            ' The wait form is closed before the error box appears, so the box is not left behind
            ' it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both success and failure. The visibility check keeps it from closing a wait
            ' form that the Catch block has already closed.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
#End Region
End Class
