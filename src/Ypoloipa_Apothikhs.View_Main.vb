' Builds a read-only banded grid view that lists stock items, and lets the user rerun the list's
' query from a toolbar button. Fr_Arxikopoihsh_View_Main clears GV_List and rebuilds it, placing
' the item columns in a visible band and four record-audit columns in a hidden second band. It
' then asks Load_Grid_Layout for a layout saved under the form name and view name. If one comes
' back it is restored; if not, default header colours, widths, alignment and summaries are applied
' instead. Both methods use SplashScreenManager1: the refresh handler opens and closes the wait
' form, and the build method closes it when it reports an error.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Ypoloipa_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each call clears the grid's views and the view's columns and bands before adding new ones,
    ''' so calling it again does not stack duplicate columns. Any exception ends the rebuild where
    ''' it happened and is shown in a message box, so the view may be left only partly configured.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Dim GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Dim Column_0 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_12 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_13 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_14 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_15 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_16 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_17 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_18 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_19 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_20 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_21 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_22 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_23 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_24 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_25 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_26 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Column_27 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim Band1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Dim Band2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Dim stream As MemoryStream
        Dim SQL_Layout_Readed As Byte()
        Try
            ' Detaching the data source first means no rows are bound while the view's columns and
            ' bands are removed and replaced.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()
            GV = GV_List
            ' This name is half of the key passed to Load_Grid_Layout further down, so renaming
            ' the view stops layouts saved under the old name from being found.
            GV.Name = "View_Main"
            GV.Columns.Clear()
            GV.Bands.Clear()
            ' These flags set what a layout stream holds. Because the layout is restored after the
            ' options below are set, any option kept in a saved layout replaces the value assigned
            ' here.
            GV.OptionsLayout.StoreAllOptions = True
            GV.OptionsLayout.Columns.StoreAppearance = True
            GV.OptionsLayout.StoreVisualOptions = True
            GV.OptionsLayout.StoreAppearance = True
            GV.OptionsLayout.StoreDataSettings = True
            GV.OptionsLayout.StoreFormatRules = True
            GV.Appearance.FocusedRow.ForeColor = Color.Blue
            GV.OptionsPrint.PrintDetails = True
            GV.OptionsCustomization.AllowColumnMoving = True
            GV.OptionsCustomization.AllowSort = True
            GV.OptionsCustomization.AllowFilter = False
            GV.OptionsCustomization.AllowGroup = True
            GV.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
            ' With auto width off, the fixed widths set in the default branch are kept, and wide
            ' content scrolls sideways instead of squeezing every column to fit.
            GV.OptionsView.ColumnAutoWidth = False '<------ Σημαντικό να είναι false ώστε να μπορούμε να ρίχνουμε στο GV.Columns.Add
            GV.OptionsView.RowAutoHeight = True
            GV.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
            GV.OptionsView.ShowFooter = True
            GV.OptionsView.ShowGroupPanel = True
            GV.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
            GV.OptionsView.AllowCellMerge = False
            GV.OptionsView.EnableAppearanceEvenRow = True
            GV.OptionsMenu.ShowGroupSummaryEditorItem = False
            GV.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
            GV.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
            GV.OptionsMenu.EnableFooterMenu = False
            GV.OptionsMenu.ShowConditionalFormattingItem = False
            GV.OptionsFind.ShowFindButton = False
            GV.OptionsFind.AllowFindPanel = False
            GV.OptionsFind.ShowCloseButton = False
            GV.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
            GV.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
            ' The list is display-only. Multi-select in cell mode lets the user mark a block of
            ' cells to copy, and header captions are left out of the copied text.
            GV.OptionsBehavior.Editable = False
            GV.OptionsBehavior.ReadOnly = True
            GV.OptionsSelection.MultiSelect = True
            GV.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
            GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

            ' Each FieldName must match a column name in the bound data exactly, Greek text and
            ' punctuation included. The same strings are used later as keys in GV.Columns(...), so
            ' both places must change together.
            Column_0 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ", .Visible = True}
            ' The same repository item, Col_Grid_Image_Checkbox, draws all three flag columns
            ' (Ενεργό, Παρακολουθεί Serial Number and Παρακολουθεί Παρτίδες).
            Column_1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            ' "n2" shows two decimals with group separators, using the current culture's symbols.
            Column_2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υπόλοιπο Αποθήκης", .Visible = True}
            Column_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Column_2.DisplayFormat.FormatString = "n2"

            Column_3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True}
            ' Columns created with Visible = False are still added to a band, so a restored layout
            ' can show them again.
            Column_4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = False}
            Column_5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Visible = True}
            Column_6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
            Column_7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = True}

            ' With "#,0.00 €" a value of 1234.5 displays as "1,234.50 €"; the separators follow
            ' the current culture.
            Column_8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", .Visible = False}
            Column_8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Column_8.DisplayFormat.FormatString = "#,0.00 €"

            Column_9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
            Column_9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Column_9.DisplayFormat.FormatString = "#,0.00 €"

            Column_10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
            Column_10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Column_10.DisplayFormat.FormatString = "#,0.00 €"

            Column_11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
            Column_11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Column_11.DisplayFormat.FormatString = "#,0.00 €"

            Column_12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
            Column_12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Column_12.DisplayFormat.FormatString = "#,0.00 €"

            Column_13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
            Column_14 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Visible = True}
            Column_15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Προμηθευτής", .Visible = False}
            Column_16 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = True}
            Column_17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = False}
            Column_18 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ομάδα", .Visible = True}
            Column_19 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
            Column_20 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Οικογένεια", .Visible = False}
            Column_21 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποοικογένεια", .Visible = False}
            Column_22 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            Column_23 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}

            ' The 24-hour "HH" pattern keeps afternoon times from looking like morning ones, for
            ' example 14:05:00 instead of 02:05:00.
            Column_24 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True} ' <-- Πρέπει να έρθει δίπλα στο created_by
            Column_24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            Column_24.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            Column_25 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True} ' <-- Πρέπει να έρθει δίπλα στο ημ. καταχώρησης
            Column_26 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True} ' <-- Πρέπει να έρθει δίπλα στο modified_by
            Column_26.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            Column_26.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            Column_27 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True} ' <-- Πρέπει να έρθει δίπλα στο ημ. τελευταίας τροποποίησης

            ' VisibleIndex puts the item band first. Band2 starts hidden, so its four audit
            ' columns do not appear by default, even though they are marked Visible.
            Band1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1} ' <------ Ορίζουμε πρώτα τα Main...
            Band2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 2, .Visible = False}
            Band1.ImageOptions.Image = My.Resources.boproduct_16x16
            Band2.ImageOptions.Image = My.Resources.Record_Info_16x16

            ' The view is registered with the grid before its bands and columns are attached. The
            ' GV.Columns(...) lookups in the default branch depend on the band additions below
            ' placing each column in the view's column collection.
            Grid_List.ViewCollection.Add(GV)
            GV.Bands.AddRange({Band1, Band2})
            ' The order of these Add calls sets the left-to-right order inside each band: Column_0
            ' to Column_23 go in Band1, and the four audit columns go in Band2.
            Band1.Columns.Add(Column_0)
            Band1.Columns.Add(Column_1)
            Band1.Columns.Add(Column_2)
            Band1.Columns.Add(Column_3)
            Band1.Columns.Add(Column_4)
            Band1.Columns.Add(Column_5)
            Band1.Columns.Add(Column_6)
            Band1.Columns.Add(Column_7)
            Band1.Columns.Add(Column_8)
            Band1.Columns.Add(Column_9)
            Band1.Columns.Add(Column_10)
            Band1.Columns.Add(Column_11)
            Band1.Columns.Add(Column_12)
            Band1.Columns.Add(Column_13)
            Band1.Columns.Add(Column_14)
            Band1.Columns.Add(Column_15)
            Band1.Columns.Add(Column_16)
            Band1.Columns.Add(Column_17)
            Band1.Columns.Add(Column_18)
            Band1.Columns.Add(Column_19)
            Band1.Columns.Add(Column_20)
            Band1.Columns.Add(Column_21)
            Band1.Columns.Add(Column_22)
            Band1.Columns.Add(Column_23)
            Band2.Columns.Add(Column_24)
            Band2.Columns.Add(Column_25)
            Band2.Columns.Add(Column_26)
            Band2.Columns.Add(Column_27)

            ' The result is Nothing when no layout is stored under this form and view name.
            ' Anything else is treated as a layout stream.
            SQL_Layout_Readed = Load_Grid_Layout(Me.Name, GV.Name) '<------ Φορτώνουμε το παλιό layout αν υπάρχει
            If SQL_Layout_Readed IsNot Nothing Then
                ' A restored layout takes the place of the whole Else branch: colours, widths,
                ' alignment and both sets of summaries. Changes to those defaults therefore reach
                ' only users who have no saved layout.
                stream = New MemoryStream(SQL_Layout_Readed)
                GV.RestoreLayoutFromStream(stream)
            Else '<------ Αν όχι φτιάχνουμε το default.
                ' The band colours must be set before the loop, because the loop copies each
                ' band's BackColor onto its own column headers.
                Band1.AppearanceHeader.BackColor = Color.Aquamarine
                Band2.AppearanceHeader.BackColor = Color.SkyBlue

                ' For example, Band2's SkyBlue is copied to the headers of its four audit columns,
                ' and Band1's Aquamarine to its 24 item columns. Every band header is also centred
                ' and made bold.
                For Band_Counter As Integer = 0 To GV.Bands.Count - 1 Step 1
                    GV.Bands(Band_Counter).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV.Bands(Band_Counter).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For Column_Counter As Integer = 0 To GV.Bands(Band_Counter).Columns.Count - 1 Step 1
                        GV.Bands(Band_Counter).Columns(Column_Counter).AppearanceHeader.BackColor = GV.Bands(Band_Counter).AppearanceHeader.BackColor
                        GV.Bands(Band_Counter).Columns(Column_Counter).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                Next

                ' Widths are scaled by MainForm.X_Ratio. A ratio of 1.25 gives ΜΚ 78 × 1.25 = 97.5
                ' before it is stored in Width. A name here that matches no column makes the
                ' lookup fail into the Catch, and every default after it is skipped.
                GV.Columns("ΜΚ").Width = 78 * MainForm.X_Ratio
                GV.Columns("Ενεργό").Width = 60 * MainForm.X_Ratio
                GV.Columns("Υπόλοιπο Αποθήκης").Width = 100 * MainForm.X_Ratio
                GV.Columns("Κωδικός").Width = 70 * MainForm.X_Ratio
                GV.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120 * MainForm.X_Ratio
                GV.Columns("Barcode").Width = 120 * MainForm.X_Ratio
                GV.Columns("Περιγραφή").Width = 200 * MainForm.X_Ratio
                GV.Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                GV.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").Width = 80 * MainForm.X_Ratio
                GV.Columns("Τιμή Αγοράς").Width = 80 * MainForm.X_Ratio
                GV.Columns("Τιμή Υπερχονδρικής").Width = 80 * MainForm.X_Ratio
                GV.Columns("Τιμή Χονδρικής").Width = 80 * MainForm.X_Ratio
                GV.Columns("Τιμή Λιανικής").Width = 80 * MainForm.X_Ratio
                GV.Columns("Φ.Π.Α").Width = 60 * MainForm.X_Ratio
                GV.Columns("Μονάδα Μέτρησης").Width = 90 * MainForm.X_Ratio
                GV.Columns("Προμηθευτής").Width = 160 * MainForm.X_Ratio
                GV.Columns("Τύπος Είδους").Width = 120 * MainForm.X_Ratio
                GV.Columns("Κατασκευαστής").Width = 120 * MainForm.X_Ratio
                GV.Columns("Ομάδα").Width = 150 * MainForm.X_Ratio
                GV.Columns("Υποομάδα").Width = 150 * MainForm.X_Ratio
                GV.Columns("Οικογένεια").Width = 150 * MainForm.X_Ratio
                GV.Columns("Υποοικογένεια").Width = 150 * MainForm.X_Ratio
                GV.Columns("Παρακολουθεί Serial Number").Width = 90 * MainForm.X_Ratio
                GV.Columns("Παρακολουθεί Παρτίδες").Width = 90 * MainForm.X_Ratio

                'Στοίχιση
                GV.Columns("ΜΚ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Short code-like values are centred, while descriptive text keeps the default
                ' alignment.
                GV.Columns("Κωδικός").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV.Columns("Μονάδα Μέτρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV.Columns("Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' The audit columns get widths even though Band2 starts hidden, so they have a
                ' sensible size once the user shows the band.
                GV.Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                GV.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                GV.Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                GV.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                GV.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' The footer counts rows through the ΜΚ column, shown as "# 42 # ", and adds up
                ' the stock balance. With the format "{0:0,#.00}", a total of 1234.5 shows as
                ' "1,234.50 Τεμ ".
                GV.Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                GV.Columns("Υπόλοιπο Αποθήκης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Αποθήκης", "{0:0,#.00} Τεμ "))

                ' Group summaries are added only in this branch, and clearing first ensures each
                ' group footer holds just these two items. With VisibleIfExpanded, a group's
                ' footer shows only while that group is open.
                GV.GroupSummary.Clear()
                GV.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", GV.Columns("ΜΚ"), "# {0} # "))
                GV.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Αποθήκης", GV.Columns("Υπόλοιπο Αποθήκης"), "{0:0,#.00} Τεμ "))
            End If

        Catch ex As Exception
            ' The wait form is closed if it is showing, so it is not left open behind or over the
            ' error dialog.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The wait form is opened only if it is not already showing, but the Finally block always
    ''' closes it. A wait form that was already open before the click is therefore closed too,
    ''' whether the query succeeds or fails.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            ' The description is set after the wait form is shown, so the text appears on the form
            ' that is actually visible.
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            ' Fr_Run_Refresh_Query runs on the UI thread inside this handler, so the wait form
            ' stays up for the whole time the query takes.
            Fr_Run_Refresh_Query()

        Catch ex As Exception
            ' The message box is owned by this form, and when there is an inner exception its full
            ' ToString text, including the stack trace, is added after the outer message.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

End Class
