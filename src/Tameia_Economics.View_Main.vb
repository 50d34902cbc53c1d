' Builds a read-only banded grid for a list of movements and reloads that list on demand.
' Fr_Arxikopoihsh_View_Main resets Grid_List, sets up GV_List, creates columns grouped into four
' bands, and then either restores a saved layout from Load_Grid_Layout or applies default colours,
' widths, alignment and footer totals. BTN_Refresh_ItemClick opens a wait form, runs
' Fr_Load_SQL_Query and then Fr_Updates_Footer_Texts, and closes the wait form on success and on
' failure. Columns find their data only by the Greek FieldName strings, so any data bound to this
' view must expose exactly those names.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Commands
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTab
Partial Public Class Tameia_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Grid Views"

    ''' <summary>
    ''' Rebuilds the main view from nothing each time it runs. Because DataSource is set to Nothing
    ''' first, any rows shown before the call disappear, so data has to be bound again afterwards.
    ''' Any exception is caught and shown to the user, which leaves the view partly built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            '------------------------------------------------------------------------------------------------------------------------------
            Grid_List.DataSource = Nothing
            ' Clearing the collection here, then adding GV_List back further down, keeps the view
            ' registered once even when this method runs more than once.
            Grid_List.ViewCollection.Clear()
            '------------------------------------------------------------------------------------------------------------------------------
            Dim LocalView As BandedGridView = GV_List
            ' This name, together with the form's name, is the key handed to Load_Grid_Layout.
            ' Changing it means a layout stored under the old name is no longer found.
            LocalView.Name = "View_Main"
            ' Columns and bands are cleared so a repeat call does not stack a second copy of every
            ' column. The lookups by field name in the default branch rely on one column per name.
            LocalView.Columns.Clear()
            LocalView.Bands.Clear()
            ' These flags widen what a layout holds: appearance, visual options, data settings and
            ' format rules. The defaults further down are applied only when no layout is stored,
            ' so anything a saved layout carries replaces them completely.
            LocalView.OptionsLayout.StoreAllOptions = True
            LocalView.OptionsLayout.Columns.StoreAppearance = True
            LocalView.OptionsLayout.StoreVisualOptions = True
            LocalView.OptionsLayout.StoreAppearance = True
            LocalView.OptionsLayout.StoreDataSettings = True
            LocalView.OptionsLayout.StoreFormatRules = True
            LocalView.Appearance.FocusedRow.ForeColor = Color.Blue
            LocalView.OptionsPrint.PrintDetails = True
            LocalView.OptionsCustomization.AllowColumnMoving = True
            ' With sorting, filtering and grouping switched off, rows stay in the order the data
            ' source supplies. This also means the group footer setting below has no groups to act
            ' on.
            LocalView.OptionsCustomization.AllowSort = False
            LocalView.OptionsCustomization.AllowFilter = False
            LocalView.OptionsCustomization.AllowGroup = False
            LocalView.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            LocalView.OptionsView.ColumnAutoWidth = False
            LocalView.OptionsView.RowAutoHeight = True
            LocalView.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
            LocalView.OptionsView.ShowFooter = True
            LocalView.OptionsView.ShowGroupPanel = False
            LocalView.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
            LocalView.OptionsView.AllowCellMerge = False
            LocalView.OptionsView.EnableAppearanceEvenRow = True
            LocalView.OptionsMenu.ShowGroupSummaryEditorItem = False
            LocalView.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
            LocalView.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
            LocalView.OptionsMenu.EnableFooterMenu = False
            LocalView.OptionsMenu.ShowConditionalFormattingItem = False
            ' The find panel is disabled outright, so the prompt text, behaviour and parser kind
            ' set below take effect only if AllowFindPanel is turned back on.
            LocalView.OptionsFind.ShowFindButton = False
            LocalView.OptionsFind.AllowFindPanel = False
            LocalView.OptionsFind.ShowCloseButton = False
            LocalView.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
            LocalView.OptionsFind.Behavior = FindPanelBehavior.Search
            LocalView.OptionsFind.ParserKind = FindPanelParserKind.[And]
            '------------------------------------------------------------------------------------------------------------------------------
            LocalView.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
            ' The grid is display-only. The memo editor and the always-visible editor buttons are
            ' used for showing values, not for editing them.
            LocalView.OptionsBehavior.Editable = False
            LocalView.OptionsBehavior.ReadOnly = True
            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Αυτό εδώ μας επιτρέπει όταν χρησιμοποιήσουμε την CTRL να επιλέγουμε πολλαπλή επιλογή
            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            LocalView.OptionsSelection.MultiSelect = True
            LocalView.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
            '------------------------------------------------------------------------------------------------------------------------------
            LocalView.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            LocalView.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
            '------------------------------------------------------------------------------------------------------------------------------
            Dim GV_Col_Code As New BandedGridColumn With {
                .FieldName = "Κωδ.", .Visible = True
            }
            ' Each FieldName must match a field of the bound data exactly, including accents and
            ' spaces, or the column shows empty cells.
            Dim GV_Col_IdDate_Tameio As New BandedGridColumn With {
                .FieldName = "Ημερομηνία Κίνησης", .Visible = True
            }
            Dim GV_Col_Date_From As New BandedGridColumn With {
                .FieldName = "Περίοδος (Από)", .Visible = True
            }
            Dim GV_Col_Date_To As New BandedGridColumn With {
                .FieldName = "Περίοδος (Έως)", .Visible = True
            }

            Dim GV_Col_EggrafiType_T As New BandedGridColumn With {
                .FieldName = "Τύπος", .Visible = True
            }

            ' Col_Grid_Memo is used as the cell editor here. Together with RowAutoHeight, this
            ' lets long comments grow the row height instead of being cut off.
            Dim GV_Col_Comments_Egrafi As New BandedGridColumn With {
                .FieldName = "Σχόλια Κίνησης", .Visible = True, .ColumnEdit = Col_Grid_Memo
            }

            ' Dates are shown as day/month/year with no time part. The registration columns below
            ' add hours, minutes and seconds.
            GV_Col_IdDate_Tameio.DisplayFormat.FormatType = FormatType.DateTime
            GV_Col_IdDate_Tameio.DisplayFormat.FormatString = "dd/MM/yyyy"
            GV_Col_Date_From.DisplayFormat.FormatType = FormatType.DateTime
            GV_Col_Date_From.DisplayFormat.FormatString = "dd/MM/yyyy"
            GV_Col_Date_To.DisplayFormat.FormatType = FormatType.DateTime
            GV_Col_Date_To.DisplayFormat.FormatString = "dd/MM/yyyy"

            Dim GV_Col_Xrewsi As New BandedGridColumn With {
                .FieldName = "Χρέωση", .Visible = True
            }
            Dim GV_Col_Pistosi As New BandedGridColumn With {
                .FieldName = "Πίστωση", .Visible = True
            }
            Dim GV_Col_Proodeutiko_Ypoloipo As New BandedGridColumn With {
                .FieldName = "Προοδευτικό Υπόλοιπο", .Visible = True
            }

            ' With "#,0.00", a value of 1234.5 shows as 1,234.50 under an English culture. The
            ' group and decimal marks follow the current culture, so a Greek culture shows
            ' 1.234,50.
            GV_Col_Xrewsi.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_Xrewsi.DisplayFormat.FormatString = "#,0.00"
            GV_Col_Pistosi.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_Pistosi.DisplayFormat.FormatString = "#,0.00"
            GV_Col_Proodeutiko_Ypoloipo.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_Proodeutiko_Ypoloipo.DisplayFormat.FormatString = "#,0.00"
            '------------------------------------------------------------------------------------------------------------------------------

            Dim GV_Col_Ika As New BandedGridColumn With {
                .FieldName = "Ι.Κ.Α", .Visible = True
            }
            Dim GV_Col_EFka As New BandedGridColumn With {
                .FieldName = "Ε.Φ.Κ.Α", .Visible = True
            }
            Dim GV_Col_Fmy As New BandedGridColumn With {
                .FieldName = "Φ.Μ.Υ", .Visible = True
            }
            Dim GV_Col_Synolo As New BandedGridColumn With {
                .FieldName = "Σύνολο", .Visible = True
            }

            GV_Col_Ika.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_Ika.DisplayFormat.FormatString = "#,0.00"
            GV_Col_EFka.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_EFka.DisplayFormat.FormatString = "#,0.00"
            GV_Col_Fmy.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_Fmy.DisplayFormat.FormatString = "#,0.00"
            GV_Col_Synolo.DisplayFormat.FormatType = FormatType.Numeric
            GV_Col_Synolo.DisplayFormat.FormatString = "#,0.00"
            '------------------------------------------------------------------------------------------------------------------------------
            Dim GV_Col_Reg_Date As New BandedGridColumn With {
                .FieldName = "Ημ. Καταχώρησης", .Visible = True
            }
            Dim GV_Col_Reg_User As New BandedGridColumn With {
                .FieldName = "Χρήστης Καταχώρησης", .Visible = True
            }
            Dim GV_Col_Update_Date As New BandedGridColumn With {
                .FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True
            }
            ' Unlike every other column, this one is created hidden. It still belongs to its band,
            ' so a restored layout can make it visible.
            Dim GV_Col_Update_User As New BandedGridColumn With {
                .FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = False
            }
            GV_Col_Reg_Date.DisplayFormat.FormatType = FormatType.DateTime
            GV_Col_Reg_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            GV_Col_Update_Date.DisplayFormat.FormatType = FormatType.DateTime
            GV_Col_Update_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            '------------------------------------------------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------------------------------------------------
            Dim Payroll_Band_1 As New GridBand With {
                .Caption = "Στοιχεία Κίνησης",
                .Name = "Στοιχεία Κίνησης",
                .VisibleIndex = 0
            }
            Dim Payroll_Band_2 As New GridBand With {
                .Caption = "Στοιχεία Οικονομικών",
                .Name = "Στοιχεία Οικονομικών",
                .VisibleIndex = 1
            }
            Dim Payroll_Band_3 As New GridBand With {
                .Caption = "Υπολογισμός από Μισθοδοσία",
                .Name = "Υπολογισμός από Μισθοδοσία",
                .VisibleIndex = 2
            }
            ' The VisibleIndex values 0 to 3 fix the left-to-right order of the four bands. This
            ' band is the only one with Visible set explicitly.
            Dim Payroll_Band As New GridBand With {
                .Caption = "Στοιχεία Εγγραφής",
                .Name = "Στοιχεία Εγγραφής",
                .VisibleIndex = 3,
                .Visible = True
            }
            '------------------------------------------------------------------------------------------------------------------------------
            Payroll_Band_1.ImageOptions.Image = My.Resources.grid_16x16
            ' Band icons are set here, before any layout is restored.
            Payroll_Band_2.ImageOptions.Image = My.Resources.currency_16x16
            Payroll_Band_3.ImageOptions.Image = My.Resources.currency_16x16
            Payroll_Band.ImageOptions.Image = My.Resources.Record_Info_16x16
            '------------------------------------------------------------------------------------------------------------------------------
            Grid_List.ViewCollection.Add(LocalView)
            '------------------------------------------------------------------------------------------------------------------------------
            LocalView.Bands.AddRange(New GridBand() {
                Payroll_Band_1,
                Payroll_Band_2,
                Payroll_Band_3,
                Payroll_Band
            })
            '------------------------------------------------------------------------------------------------------------------------------
            Payroll_Band_1.Columns.Add(GV_Col_Code)
            ' Adding a column to a band also places it in the view's Columns collection, which is
            ' what lets the default branch look columns up by field name. The order of these Add
            ' calls sets the column order inside each band.
            Payroll_Band_1.Columns.Add(GV_Col_IdDate_Tameio)
            Payroll_Band_1.Columns.Add(GV_Col_Date_From)
            Payroll_Band_1.Columns.Add(GV_Col_Date_To)
            Payroll_Band_1.Columns.Add(GV_Col_EggrafiType_T)
            Payroll_Band_1.Columns.Add(GV_Col_Comments_Egrafi)
            Payroll_Band_2.Columns.Add(GV_Col_Xrewsi)
            Payroll_Band_2.Columns.Add(GV_Col_Pistosi)
            Payroll_Band_2.Columns.Add(GV_Col_Proodeutiko_Ypoloipo)
            Payroll_Band_3.Columns.Add(GV_Col_Ika)
            Payroll_Band_3.Columns.Add(GV_Col_EFka)
            Payroll_Band_3.Columns.Add(GV_Col_Fmy)
            Payroll_Band_3.Columns.Add(GV_Col_Synolo)
            Payroll_Band.Columns.Add(GV_Col_Reg_Date)
            Payroll_Band.Columns.Add(GV_Col_Reg_User)
            Payroll_Band.Columns.Add(GV_Col_Update_Date)
            Payroll_Band.Columns.Add(GV_Col_Update_User)
            '------------------------------------------------------------------------------------------------------------------------------
            Dim LayoutStream As MemoryStream
            ' A layout is restored only after every band and column exists, so the saved settings
            ' have elements to apply to. When nothing is stored for this form and view pair, the
            ' result is Nothing and the default look is built instead.
            Dim LayerData As Byte() = Load_Grid_Layout(Me.Name, LocalView.Name)
            If LayerData IsNot Nothing Then
                LayoutStream = New MemoryStream(LayerData)
                LocalView.RestoreLayoutFromStream(LayoutStream)
            Else
                ' The band colours must be set before the loop below, because that loop copies
                ' each band's header colour onto its own column headers.
                Payroll_Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                Payroll_Band_2.AppearanceHeader.BackColor = Color.SkyBlue
                Payroll_Band_3.AppearanceHeader.BackColor = Color.Yellow
                Payroll_Band.AppearanceHeader.BackColor = Color.PaleTurquoise
                ' The loop visits each band and each of its columns. A band with no columns simply
                ' skips the inner loop.
                For i = 0 To LocalView.Bands.Count - 1
                    LocalView.Bands.Item(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    LocalView.Bands.Item(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For j = 0 To LocalView.Bands.Item(i).Columns.Count - 1
                        LocalView.Bands.Item(i).Columns(j).AppearanceHeader.BackColor = LocalView.Bands.Item(i).AppearanceHeader.BackColor
                        LocalView.Bands.Item(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next
                '------------------------------------------------------------------------------------------------------------------------------
                LocalView.Columns("Κωδ.").Width = CInt(60 * MainForm.X_Ratio)
                ' Base pixel widths are scaled by MainForm.X_Ratio. For example, with a ratio of
                ' 1.25, a date column becomes CInt(80 × 1.25) = 100. CInt rounds halves to even,
                ' so 110 × 1.25 = 137.5 becomes 138. The string keys must match the FieldName
                ' values above, or the lookup finds no column and the error ends up in the Catch.
                LocalView.Columns("Ημερομηνία Κίνησης").Width = CInt(80 * MainForm.X_Ratio)
                LocalView.Columns("Περίοδος (Από)").Width = CInt(80 * MainForm.X_Ratio)
                LocalView.Columns("Περίοδος (Έως)").Width = CInt(80 * MainForm.X_Ratio)
                LocalView.Columns("Τύπος").Width = CInt(130 * MainForm.X_Ratio)
                LocalView.Columns("Σχόλια Κίνησης").Width = CInt(350 * MainForm.X_Ratio)
                '------------------------------------------------------------------------------------------------------------------------------
                LocalView.Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                LocalView.Columns("Ημερομηνία Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                LocalView.Columns("Περίοδος (Από)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                LocalView.Columns("Περίοδος (Έως)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                LocalView.Columns("Τύπος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                '------------------------------------------------------------------------------------------------------------------------------
                LocalView.Columns("Χρέωση").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Πίστωση").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Προοδευτικό Υπόλοιπο").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Ι.Κ.Α").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Ε.Φ.Κ.Α").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Φ.Μ.Υ").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Σύνολο").Width = CInt(110 * MainForm.X_Ratio)
                '------------------------------------------------------------------------------------------------------------------------------
                LocalView.Columns("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                LocalView.Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                LocalView.Columns("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                LocalView.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
                '------------------------------------------------------------------------------------------------------------------------------
                LocalView.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                LocalView.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                '------------------------------------------------------------------------------------------------------------------------------
                LocalView.Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                ' Each money footer sums its column. With "{0:0,#.00} € ", a total of 1234.5 shows
                ' as "1,234.50 € " under an English culture. Προοδευτικό Υπόλοιπο is given no
                ' footer total.
                LocalView.Columns("Χρέωση").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                LocalView.Columns("Πίστωση").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση", "{0:0,#.00} € "))
                LocalView.Columns("Ι.Κ.Α").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ι.Κ.Α", "{0:0,#.00} € "))
                LocalView.Columns("Ε.Φ.Κ.Α").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ε.Φ.Κ.Α", "{0:0,#.00} € "))
                LocalView.Columns("Φ.Μ.Υ").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Μ.Υ", "{0:0,#.00} € "))
                LocalView.Columns("Σύνολο").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο", "{0:0,#.00} € "))
            End If
        Catch ex As Exception
            ' The message names this method and adds the inner exception's full text when one
            ' exists, so the dialog shows where the setup stopped.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Refresh Buttons"

    ''' <summary>
    ''' Reloads the list behind a wait form. Fr_Updates_Footer_Texts runs only after
    ''' Fr_Load_SQL_Query returns without throwing, so the footer text is updated from the freshly
    ''' loaded list.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        Try

            ' The check makes sure a second wait form is never opened when one is already showing.
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            ' The description is set in either case, so a wait form that was already open has its
            ' text replaced.
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            Fr_Load_SQL_Query()
            Fr_Updates_Footer_Texts()
        Catch ex As Exception
            ' The wait form is closed before the error dialog appears, so the dialog is not
            ' covered by it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs after both success and failure. The visibility check stops a second
            ' close attempt when the Catch has already closed the form.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

#End Region

End Class
