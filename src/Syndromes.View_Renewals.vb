' Builds a read-only banded DevExpress grid view listing subscription renewals, and reloads its
' rows when the refresh button is pressed. Fr_Grid_Arxikopoihsh_Analysis rebuilds GV_Ananewseis
' from scratch and defines its columns in three bands. It then either restores a saved layout from
' Load_Grid_Layout or applies default colours, widths, alignment and footer summaries. Last, it
' drops the profit column when Check_User_Access denies the extra financial data right.
' BTN_Refresh_ItemClick shows the shared SplashScreenManager1 wait form around Fr_Load_SQL_Query
' and clears the grid if that query throws.
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraReports.Templates
Imports DevExpress.XtraSplashScreen

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets up GV_Ananewseis for Grid_List. It can run again safely for columns and bands because
    ''' both collections are emptied first, so repeated calls rebuild the view rather than stack
    ''' duplicate columns.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh_Analysis()
        Try
            ' The view's Name is later the key passed to Load_Grid_Layout, so renaming it would
            ' stop any layout saved under the old name from being found.
            With GV_Ananewseis
                .Name = "View_Ananewseis"
                .ViewCaption = "Ανανεώσεις Συνδρομής"

                .Columns.Clear()
                .Bands.Clear()

                ' These Store flags choose what a saved layout carries: appearance, data settings
                ' and format rules. So when a stored layout exists it brings back colours, widths
                ' and summaries without the default branch below.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column filtering is turned off, but the find panel below stays on. In Search
                ' behaviour it highlights matching rows instead of hiding the rest.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = True
                .OptionsFind.AllowFindPanel = True
                .OptionsFind.ShowCloseButton = True
                .OptionsFind.Behavior = FindPanelBehavior.Search
                ' The view is neither editable nor writable, so cells can only be viewed, selected
                ' and copied.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Several individual cells can be selected at once. Copying them leaves out the
                ' column headers.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each FieldName must match a column name in the data source bound to Grid_List.
                ' The same strings are used later as keys in .Columns(...) lookups.
                Dim Το_ID As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' The subscription code column starts hidden. It still gets a default width so it
                ' has a sensible size if the user shows it through column customization.
                Dim Το_ID2 As New BandedGridColumn With {.FieldName = "Κωδ. Συνδρομής", .Visible = False}

                Dim Τα_Ημερομηνία_Έναρξης As New BandedGridColumn With {.FieldName = "Ημ. Έναρξης", .Visible = True}
                Dim Τα_Ημερομηνία_Λήξης As New BandedGridColumn With {.FieldName = "Ημ. Λήξης", .Visible = True}

                Dim Ο_Τύπος_Ανανέωσης As New BandedGridColumn With {.FieldName = "Τύπος Ανανέωσης", .Visible = True}
                Dim Ο_Χρόνος_Ανανέωσης As New BandedGridColumn With {.FieldName = "Χρόνος Ανανέωσης", .Visible = True}
                Dim Η_Ποσότητα_Ανανέωσης As New BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True}
                Dim Τα_Σχόλια As New BandedGridColumn With {.FieldName = "Σχόλια", .Visible = True}

                Τα_Ημερομηνία_Έναρξης.DisplayFormat.FormatType = FormatType.DateTime
                Τα_Ημερομηνία_Έναρξης.DisplayFormat.FormatString = "dd/MM/yyyy"
                Τα_Ημερομηνία_Λήξης.DisplayFormat.FormatType = FormatType.DateTime
                Τα_Ημερομηνία_Λήξης.DisplayFormat.FormatString = "dd/MM/yyyy"

                ' The five money columns use "#,0.00 €". A value of 1234.5 shows as 1,234.50 €
                ' with the current culture's group and decimal separators.
                Dim Η_Τιμή_Αγοράς_Ανανέωσης As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim Η_Τιμή_Πώλησης_Ανανέωσης As New BandedGridColumn With {.FieldName = "Τιμή Πώλησης", .Visible = True}
                Dim Η_Συνολική_Αξία_Αγοράς_Ανανέωσης As New BandedGridColumn With {.FieldName = "Σύνολο Αγοράς", .Visible = True}
                Dim Η_Συνολική_Αξία_Πώλησης_Ανανέωσης As New BandedGridColumn With {.FieldName = "Σύνολο Πώλησης", .Visible = True}
                Dim Τo_Συνολικό_Κέρδος_Ανανέωσης As New BandedGridColumn With {.FieldName = "Σύνολο Κέρδους", .Visible = True}

                Η_Τιμή_Αγοράς_Ανανέωσης.DisplayFormat.FormatType = FormatType.Numeric
                Η_Τιμή_Αγοράς_Ανανέωσης.DisplayFormat.FormatString = "#,0.00 €"
                Η_Τιμή_Πώλησης_Ανανέωσης.DisplayFormat.FormatType = FormatType.Numeric
                Η_Τιμή_Πώλησης_Ανανέωσης.DisplayFormat.FormatString = "#,0.00 €"
                Η_Συνολική_Αξία_Αγοράς_Ανανέωσης.DisplayFormat.FormatType = FormatType.Numeric
                Η_Συνολική_Αξία_Αγοράς_Ανανέωσης.DisplayFormat.FormatString = "#,0.00 €"
                Η_Συνολική_Αξία_Πώλησης_Ανανέωσης.DisplayFormat.FormatType = FormatType.Numeric
                Η_Συνολική_Αξία_Πώλησης_Ανανέωσης.DisplayFormat.FormatString = "#,0.00 €"
                Τo_Συνολικό_Κέρδος_Ανανέωσης.DisplayFormat.FormatType = FormatType.Numeric
                Τo_Συνολικό_Κέρδος_Ανανέωσης.DisplayFormat.FormatString = "#,0.00 €"

                Dim Η_Ημερομηνία_Καταχώρησης As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Ο_Χρήστης_Καταχώρησης As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Η_Ημερομηνία_Τελευταίας_Τροποποίησης As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Ο_Χρήστης_Τελευταίας_Τροποποίησης As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Η_Ημερομηνία_Καταχώρησης.DisplayFormat.FormatType = FormatType.DateTime
                Η_Ημερομηνία_Καταχώρησης.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Η_Ημερομηνία_Τελευταίας_Τροποποίησης.DisplayFormat.FormatType = FormatType.DateTime
                Η_Ημερομηνία_Τελευταίας_Τροποποίησης.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex sets the left-to-right order of the three bands: renewal details,
                ' then financial, then record info.
                Dim Στοιχεία_Ανανέωση_Συνδρομής_Band As New GridBand With {.Caption = "Στοιχεία Ανανεώσεων Συνδρομής", .Name = "Στοιχεία Ανανεώσεων Συνδρομής", .VisibleIndex = 1}
                Dim Οικονομικά_Band As New GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}
                ' The record-info band, with entry and modification dates and users, is hidden by
                ' default.
                Dim Εγγραφής_Band As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}

                Στοιχεία_Ανανέωση_Συνδρομής_Band.ImageOptions.Image = My.Resources.monthview_16x16
                Οικονομικά_Band.ImageOptions.Image = My.Resources.coin_add
                Εγγραφής_Band.ImageOptions.Image = My.Resources.Record_Info_16x16

                Grid_List.ViewCollection.Add(GV_Ananewseis)
                ' The bands are attached to the view before columns go into them, so each column
                ' belongs both to its band and to GV_Ananewseis.Columns. That is what the later
                ' name lookups rely on.
                .Bands.AddRange({Στοιχεία_Ανανέωση_Συνδρομής_Band, Οικονομικά_Band, Εγγραφής_Band})
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Το_ID)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Το_ID2)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Τα_Ημερομηνία_Έναρξης)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Τα_Ημερομηνία_Λήξης)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Ο_Τύπος_Ανανέωσης)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Ο_Χρόνος_Ανανέωσης)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Η_Ποσότητα_Ανανέωσης)
                Στοιχεία_Ανανέωση_Συνδρομής_Band.Columns.Add(Τα_Σχόλια)

                Οικονομικά_Band.Columns.Add(Η_Τιμή_Αγοράς_Ανανέωσης)
                Οικονομικά_Band.Columns.Add(Η_Τιμή_Πώλησης_Ανανέωσης)
                Οικονομικά_Band.Columns.Add(Η_Συνολική_Αξία_Αγοράς_Ανανέωσης)
                Οικονομικά_Band.Columns.Add(Η_Συνολική_Αξία_Πώλησης_Ανανέωσης)
                Οικονομικά_Band.Columns.Add(Τo_Συνολικό_Κέρδος_Ανανέωσης)

                Εγγραφής_Band.Columns.Add(Η_Ημερομηνία_Καταχώρησης)
                Εγγραφής_Band.Columns.Add(Ο_Χρήστης_Καταχώρησης)
                Εγγραφής_Band.Columns.Add(Η_Ημερομηνία_Τελευταίας_Τροποποίησης)
                Εγγραφής_Band.Columns.Add(Ο_Χρήστης_Τελευταίας_Τροποποίησης)

                ' Asks for a layout saved under this form's Name and the view's Name. It runs
                ' after all columns and bands exist, so a restored layout has something to apply
                ' to.
                Dim Dataout As Byte() = Load_Grid_Layout(Me.Name, .Name)

                ' A saved layout replaces all default styling. The Else branch runs only when
                ' nothing is stored, for example on first use.
                If Dataout IsNot Nothing Then
                    ' Wraps the saved bytes in a stream for RestoreLayoutFromStream. The column
                    ' widths, colours and summaries then come from that layout.
                    Dim stream As New MemoryStream(Dataout)
                    .RestoreLayoutFromStream(stream)
                Else
                    Στοιχεία_Ανανέωση_Συνδρομής_Band.AppearanceHeader.BackColor = Color.Bisque
                    Οικονομικά_Band.AppearanceHeader.BackColor = Color.LightYellow
                    Εγγραφής_Band.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Walks every band and its columns after the three band colours are set above.
                    ' Each column header takes its band's colour, so the colours must be assigned
                    ' first.
                    For b As Integer = 0 To .Bands.Count - 1
                        .Bands(b).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(b).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For c As Integer = 0 To .Bands(b).Columns.Count - 1
                            .Bands(b).Columns(c).AppearanceHeader.BackColor = .Bands(b).AppearanceHeader.BackColor
                            .Bands(b).Columns(c).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' Default widths are scaled by MainForm.X_Ratio. If X_Ratio were 1.25, the
                    ' 80-unit code column would get width 100.
                    .Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Συνδρομής").Width = 70 * MainForm.X_Ratio

                    .Columns("Ημ. Έναρξης").Width = 90 * MainForm.X_Ratio
                    .Columns("Ημ. Λήξης").Width = 90 * MainForm.X_Ratio
                    .Columns("Τύπος Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Χρόνος Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Ποσότητα").Width = 70 * MainForm.X_Ratio
                    .Columns("Σχόλια").Width = 260 * MainForm.X_Ratio

                    .Columns("Ημ. Έναρξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Λήξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τύπος Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Χρόνος Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ποσότητα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns("Τιμή Αγοράς").Width = 100 * MainForm.X_Ratio
                    .Columns("Τιμή Πώλησης").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Αγοράς").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Πώλησης").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Κέρδους").Width = 100 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Footer count under the code column. With 12 visible rows it reads "# 12 # ".
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Κωδ. Εγγραφής", "# {0} # "))

                    ' Footer sums for the three total columns, formatted to two decimals with a
                    ' euro sign.
                    .Columns("Σύνολο Αγοράς").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Σύνολο Αγοράς", "{0:0,#.00} € "))
                    .Columns("Σύνολο Πώλησης").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Σύνολο Πώλησης", "{0:0,#.00} € "))
                    .Columns("Σύνολο Κέρδους").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Σύνολο Κέρδους", "{0:0,#.00} € "))
                End If

                '================================ Για Οικονομικά στοιχεία ====================================
                If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προβολή Extra Οικονομικών Στοιχείων") = False Then
                    ' Removal happens after any saved layout is restored. So users without the
                    ' extra financial data right lose the profit column, and its footer sum,
                    ' whatever the stored layout contains.
                    .Columns.Remove(Τo_Συνολικό_Κέρδος_Ανανέωσης)
                End If
            End With
        Catch ex As Exception
            ' Shows the message of any failure during setup, plus the full text of the inner
            ' exception when there is one.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Analysis)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list through Fr_Load_SQL_Query while showing the wait form with a progress
    ''' description.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The wait form is opened only when it is not already visible, since
            ' SplashScreenManager1 may already be showing it.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            Fr_Load_SQL_Query()
        Catch ex As Exception
            ' The wait form is closed before the error box appears, so the box is not left behind
            ' it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The data source is cleared so rows from the failed load are not shown.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both success and failure. The visibility check stops a second close when the
            ' Catch block has already closed the wait form.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
End Class
