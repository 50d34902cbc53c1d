' Builds the banded grid view that lists the records of this form, from an empty grid up to a
' ready read-only display. Fr_Arxikopoihsh_View_Main clears Grid_List, configures GV_List, creates
' one column per source field, groups the columns into six bands and registers the view. It then
' asks Load_Grid_Layout for a stored layout keyed by the form name and the view name. If one
' exists it is restored over the new columns; otherwise a default look is applied. Editing is
' disabled last, after either path, and any exception is reported in a message box instead of
' being rethrown.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Ρυθμίσεις Plan B"

#End Region

    ''' <summary>
    ''' Rebuilds the view from scratch, so it can run more than once without duplicating bands or
    ''' columns. It leaves DataSource set to Nothing, so rows appear only once a source whose column
    ''' names match the FieldName strings below is assigned after this call.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            'Καθαρίζεται το Grid
            Grid_List.DataSource = Nothing
            ' Removing the view from ViewCollection here, and adding it back only after it is
            ' rebuilt, keeps a repeated call from registering GV_List twice.
            Grid_List.ViewCollection.Clear()

            With GV_List
                ' This name is half of the key passed to Load_Grid_Layout below, so renaming it
                ' would stop any layout already stored under "View_Main" from loading.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide what a saved layout holds and what RestoreLayoutFromStream
                ' puts back: options, appearance, data settings and format rules. That is why the
                ' default colors and widths further down are only needed when nothing is stored.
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
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers are drawn only for expanded groups, so the count summary added at
                ' the end shows under each open group.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded ' Εμφάνιση στο Group και στο Grand Total

                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                'Ρυθμίσεις - Παράμετροι που αφορούν στα Σύνολα στο Footer. Αφορούν στις παραπάνω προβολές
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False ' Μην επιτρέπεται στο Χρήστη να αλλάζει το Μενού στο Footer
                .OptionsMenu.ShowConditionalFormattingItem = False ' Εμφανίζεται ή όχι ο συγκεκριμένος Κατάλογος
                .OptionsFind.ShowFindButton = False 'Δεν εμφανίζει το κουμπί Find στο Panel
                .OptionsFind.AllowFindPanel = False 'Δεν εμφανίζει το Panel από πάνω για αναζήτηση στο Grid
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                ' Editable stays True while ReadOnly is True, so the view keeps its editor
                ' behavior but values cannot be changed. The column loop at the end also turns
                ' AllowEdit off.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = True
                ' Cell selection with MultiSelect lets the user mark any rectangle of cells and
                ' copy it. Because of the clipboard setting below, the copied text has no header
                ' row.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Append ' Παρεκτάσσει τα δεδομένα. Όχι υπερεγγραφή.

                ' Each FieldName must equal a column name of the bound source exactly, including
                ' the trailing period in "Κωδ.". That same string is reused by both summaries
                ' below, so a rename has to be made in all three places.
                Dim col_IDI As BandedGridColumn = New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' This column uses the Grid_Image_Checkbox repository item, and the notes column
                ' further down uses Col_Grid_Memo, so both editors must exist before this method
                ' runs.
                Dim col_Energos As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ενεργός", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim col_Eponymo As BandedGridColumn = New BandedGridColumn With {.FieldName = "Επώνυμο", .Visible = True}
                Dim col_Onoma As BandedGridColumn = New BandedGridColumn With {.FieldName = "Όνομα", .Visible = True}
                Dim col_Patrwnymo As BandedGridColumn = New BandedGridColumn With {.FieldName = "Πατρώνυμο", .Visible = True}
                Dim col_AMKA As BandedGridColumn = New BandedGridColumn With {.FieldName = "ΑΜΚΑ", .Visible = True}
                Dim col_Hm_Gennhshs As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ημ. Γέννησης", .Visible = True}
                Dim col_Hlikia As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ηλικία", .Visible = True}
                Dim col_Giatros As BandedGridColumn = New BandedGridColumn With {.FieldName = "Γιατρός", .Visible = True}
                ' The format changes only how the value is shown, not the stored value. A date of
                ' 5 March 1980 is displayed as 05/03/1980.
                col_Hm_Gennhshs.DisplayFormat.FormatType = FormatType.DateTime
                col_Hm_Gennhshs.DisplayFormat.FormatString = "dd/MM/yyyy" ' Για την εμφάνιση αλφαβητικά της τιμής
                Dim col_Katastima_Elledor As BandedGridColumn = New BandedGridColumn With {.FieldName = "Κατάστημα Elledor", .Visible = True}
                Dim col_Diktio_Synergatwn As BandedGridColumn = New BandedGridColumn With {.FieldName = "Δίκτυο Συνεργατών", .Visible = True}
                Dim col_Pelaths_Lianikhs_ERP As BandedGridColumn = New BandedGridColumn With {.FieldName = "Πελάτης Λιανικής ERP", .Visible = True}
                Dim col_Xwra As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χώρα", .Visible = True}
                Dim col_Nomos As BandedGridColumn = New BandedGridColumn With {.FieldName = "Νομός", .Visible = True}
                Dim col_Poli As BandedGridColumn = New BandedGridColumn With {.FieldName = "Πόλη", .Visible = True}
                Dim col_Dieuthynsi As BandedGridColumn = New BandedGridColumn With {.FieldName = "Διεύθυνση", .Visible = True}
                Dim col_Email As BandedGridColumn = New BandedGridColumn With {.FieldName = "Email", .Visible = True}
                Dim col_Tel_Stathero As BandedGridColumn = New BandedGridColumn With {.FieldName = "Τηλέφωνο Σταθερό", .Visible = True}
                Dim col_Tel_Kinheto As BandedGridColumn = New BandedGridColumn With {.FieldName = "Τηλέφωνο Κινητό", .Visible = True}
                Dim col_Tel_ALoS_1 As BandedGridColumn = New BandedGridColumn With {.FieldName = "Τηλέφωνο Συγγενή 1", .Visible = True}
                Dim col_Stoixeia_ALoS_1 As BandedGridColumn = New BandedGridColumn With {.FieldName = "Στοιχεία Συγγενή 1", .Visible = True}
                Dim col_Tel_ALoS_2 As BandedGridColumn = New BandedGridColumn With {.FieldName = "Τηλέφωνο Συγγενή 2", .Visible = True}
                Dim col_Stoixeia_ALoS_2 As BandedGridColumn = New BandedGridColumn With {.FieldName = "Στοιχεία Συγγενή 2", .Visible = True}
                Dim col_Shmeiwseis As BandedGridColumn = New BandedGridColumn With {.FieldName = "Σημειώσεις", .Visible = True, .ColumnEdit = Col_Grid_Memo}

                Dim col_Hm_Katagwrhshs As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim col_Xrhsths_Katagwrhshs As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim col_Hm_Tropopoihshs As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                Dim col_Xrhsths_Tropopoihshs As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}
                col_Hm_Katagwrhshs.DisplayFormat.FormatType = FormatType.DateTime
                ' The audit columns add a 24-hour time to the date, so 14:05:09 on 5 March 2021
                ' displays as 05/03/2021 14:05:09.
                col_Hm_Katagwrhshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss" ' Για την εμφάνιση αλφαβητικά της τιμής
                col_Hm_Tropopoihshs.DisplayFormat.FormatType = FormatType.DateTime
                col_Hm_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss" ' Για την εμφάνιση αλφαβητικά της τιμής

                ' VisibleIndex 0 to 5 fixes the left-to-right order of the bands. The last band is
                ' created hidden, so its four audit columns stay out of view unless a restored
                ' layout shows them.
                Dim band_Basika_Asthenwn As GridBand = New GridBand With {.Caption = "Στοιχεία Ασθενούς", .Name = "Βασικά Ασθενούς", .VisibleIndex = 0}
                Dim band_Katastima_Exyphrethshs As GridBand = New GridBand With {.Caption = "Κατάστημα Εξυπηρέτησης", .Name = "Κατάστημα Εξυπηρέτησης", .VisibleIndex = 1}
                Dim band_Timologoumenos As GridBand = New GridBand With {.Caption = "Στοιχεία Τιμολογούμενου", .Name = "Στοιχεία Τιμολογούμενου", .VisibleIndex = 2}
                Dim band_Epikoinwnia As GridBand = New GridBand With {.Caption = "Στοιχεία Επικοινωνίας", .Name = "Στοιχεία Επικοινωνίας", .VisibleIndex = 3}
                Dim band_Shmeiwseis As GridBand = New GridBand With {.Caption = "Σημειώσεις", .Name = "Σημειώσεις", .VisibleIndex = 4}
                Dim band_Stoixeia_Grafhs As GridBand = New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 5, .Visible = False}
                band_Basika_Asthenwn.ImageOptions.Image = My.Resources.boperson_16x16
                band_Katastima_Exyphrethshs.ImageOptions.Image = My.Resources.boposition2_16x16
                band_Timologoumenos.ImageOptions.Image = My.Resources.customer_16x16
                band_Epikoinwnia.ImageOptions.Image = My.Resources.phone_16x16
                band_Shmeiwseis.ImageOptions.Image = My.Resources.bofileattachment_16x16
                band_Stoixeia_Grafhs.ImageOptions.Image = My.Resources.Record_Info_16x16

                'Φόρτωση Views στο Νέο Layout Grid
                Grid_List.ViewCollection.Add(GV_List)
                'Δημιουργία τυχαίων Bands
                .Bands.AddRange(New GridBand() {band_Basika_Asthenwn, band_Katastima_Exyphrethshs, band_Timologoumenos, band_Epikoinwnia, band_Shmeiwseis, band_Stoixeia_Grafhs})
                'Δημιουργία τυχαίων Στηλών
                band_Basika_Asthenwn.Columns.Add(col_IDI)
                ' Within each band, columns appear in the order they are added here. Each column
                ' is placed only in a band, yet the later .Columns("Κωδ.") lookup and the
                ' AllowEdit loop reach it through the view's own Columns collection.
                band_Basika_Asthenwn.Columns.Add(col_Energos)
                band_Basika_Asthenwn.Columns.Add(col_Eponymo)
                band_Basika_Asthenwn.Columns.Add(col_Onoma)
                band_Basika_Asthenwn.Columns.Add(col_Patrwnymo)
                band_Basika_Asthenwn.Columns.Add(col_AMKA)
                band_Basika_Asthenwn.Columns.Add(col_Hm_Gennhshs)
                band_Basika_Asthenwn.Columns.Add(col_Hlikia)
                band_Basika_Asthenwn.Columns.Add(col_Giatros)
                band_Katastima_Exyphrethshs.Columns.Add(col_Katastima_Elledor)
                band_Katastima_Exyphrethshs.Columns.Add(col_Diktio_Synergatwn)
                band_Timologoumenos.Columns.Add(col_Pelaths_Lianikhs_ERP)
                band_Epikoinwnia.Columns.Add(col_Xwra)
                band_Epikoinwnia.Columns.Add(col_Nomos)
                band_Epikoinwnia.Columns.Add(col_Poli)
                band_Epikoinwnia.Columns.Add(col_Dieuthynsi)
                band_Epikoinwnia.Columns.Add(col_Email)
                band_Epikoinwnia.Columns.Add(col_Tel_Stathero)
                band_Epikoinwnia.Columns.Add(col_Tel_Kinheto)
                band_Epikoinwnia.Columns.Add(col_Tel_ALoS_1)
                band_Epikoinwnia.Columns.Add(col_Stoixeia_ALoS_1)
                band_Epikoinwnia.Columns.Add(col_Tel_ALoS_2)
                band_Epikoinwnia.Columns.Add(col_Stoixeia_ALoS_2)
                band_Shmeiwseis.Columns.Add(col_Shmeiwseis)
                band_Stoixeia_Grafhs.Columns.Add(col_Hm_Katagwrhshs)
                band_Stoixeia_Grafhs.Columns.Add(col_Xrhsths_Katagwrhshs)
                band_Stoixeia_Grafhs.Columns.Add(col_Hm_Tropopoihshs)
                band_Stoixeia_Grafhs.Columns.Add(col_Xrhsths_Tropopoihshs)


                'Φόρτωση υπάρχοντος Layout
                Dim layers() As Byte = Load_Grid_Layout(Me.Name, .Name)
                '--------------------------------
                If layers IsNot Nothing Then
                    ' The restore runs after every band and column exists, so the stored settings
                    ' have columns to apply to. When a layout is restored, the Else branch is
                    ' skipped entirely, and colors, widths and summaries come only from what that
                    ' layout holds.
                    Dim stream As New System.IO.MemoryStream(layers)
                    .RestoreLayoutFromStream(stream)
                Else

                    'Start Custom Theme
                    band_Basika_Asthenwn.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Each band's header color must be set before the loop below, because the loop
                    ' copies the band color to every column header in that band.
                    band_Katastima_Exyphrethshs.AppearanceHeader.BackColor = Color.SkyBlue
                    band_Timologoumenos.AppearanceHeader.BackColor = Color.LightGreen
                    band_Epikoinwnia.AppearanceHeader.BackColor = Color.Yellow
                    band_Shmeiwseis.AppearanceHeader.BackColor = Color.PaleTurquoise
                    band_Stoixeia_Grafhs.AppearanceHeader.BackColor = Color.LightBlue

                    ' The outer loop centers and bolds every band header. The inner loop gives
                    ' each column header its band's color. For example, all eleven headers under
                    ' the contact band turn yellow.
                    For i As Integer = 0 To .Bands.Count - 1 ' Στοίχηση όλων των Bands κεντρικά
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1 ' Στοίχηση όλων των Στηλών του αντίστοιχου Band του προηγουμένου βρόγχου. Έχει προταιρεότητα της στοίχησης που αφορά στα Bands
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    ' Every width is a base pixel value times MainForm.X_Ratio, so the whole
                    ' layout scales together. With a ratio of 1.5, the code column becomes 105 and
                    ' the notes column 450.
                    col_IDI.Width = 70 * MainForm.X_Ratio
                    col_Energos.Width = 60 * MainForm.X_Ratio
                    col_Eponymo.Width = 110 * MainForm.X_Ratio
                    col_Onoma.Width = 110 * MainForm.X_Ratio
                    col_Patrwnymo.Width = 110 * MainForm.X_Ratio
                    col_AMKA.Width = 80 * MainForm.X_Ratio
                    ' Cell text is centered only for short fixed-length values, such as this one,
                    ' the birth date, the age, the phone numbers and the audit dates. All other
                    ' cells keep the default alignment.
                    col_AMKA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Hm_Gennhshs.Width = 80 * MainForm.X_Ratio
                    col_Hm_Gennhshs.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Hlikia.Width = 50 * MainForm.X_Ratio
                    col_Hlikia.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Giatros.Width = 160 * MainForm.X_Ratio
                    col_Katastima_Elledor.Width = 180 * MainForm.X_Ratio
                    col_Diktio_Synergatwn.Width = 180 * MainForm.X_Ratio
                    col_Pelaths_Lianikhs_ERP.Width = 160 * MainForm.X_Ratio
                    col_Xwra.Width = 70 * MainForm.X_Ratio
                    col_Nomos.Width = 70 * MainForm.X_Ratio
                    col_Poli.Width = 70 * MainForm.X_Ratio
                    col_Dieuthynsi.Width = 160 * MainForm.X_Ratio
                    col_Email.Width = 160 * MainForm.X_Ratio
                    col_Tel_Stathero.Width = 80 * MainForm.X_Ratio
                    col_Tel_Stathero.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Tel_Kinheto.Width = 80 * MainForm.X_Ratio
                    col_Tel_Kinheto.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Tel_ALoS_1.Width = 80 * MainForm.X_Ratio
                    col_Tel_ALoS_1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Stoixeia_ALoS_1.Width = 160 * MainForm.X_Ratio
                    col_Tel_ALoS_2.Width = 80 * MainForm.X_Ratio
                    col_Tel_ALoS_2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Stoixeia_ALoS_2.Width = 160 * MainForm.X_Ratio

                    col_Shmeiwseis.Width = 300 * MainForm.X_Ratio
                    col_Hm_Katagwrhshs.Width = 110 * MainForm.X_Ratio
                    col_Hm_Katagwrhshs.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Xrhsths_Katagwrhshs.Width = 110 * MainForm.X_Ratio
                    col_Hm_Tropopoihshs.Width = 110 * MainForm.X_Ratio
                    col_Hm_Tropopoihshs.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    col_Xrhsths_Tropopoihshs.Width = 110 * MainForm.X_Ratio

                    ' Adds a row count under the "Κωδ." column in the view footer. With 250 rows,
                    ' the footer reads "# 250 # ".
                    col_IDI.Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # ")) 'Το γράφει κάτω από την τίτλο της στήλης για να δείξει το Σύνολο 

                    'Ρυθμίσεις για το GroupFooter
                    .GroupSummary.Clear()
                    ' Clearing first leaves exactly one group summary. Passing .Columns("Κωδ.")
                    ' places the per-group count under that column, so a group of 12 rows shows "#
                    ' 12 # " in its footer.
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # ")) 'Εμφανίζεται στο Footer της Ομάδας κάτω από την συγκεκριμένη στήλη 
                End If

                'Απαγορεύεται στο Χρήστη η Επεξεργασία των Δεδομένων. Αποτελεί μόνο Προβολή.
                For i As Integer = 0 To .Columns.Count - 1
                    ' This loop runs after either branch, so editing stays off for every column
                    ' whatever layout was restored.
                    .Columns(i).OptionsColumn.AllowEdit = False
                Next

            End With

        Catch ex As Exception
            ' The wait form is closed first so the error box is not left behind an open splash
            ' window.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            ' The message carries the method name, the exception text and the full inner
            ' exception. The exception is not rethrown, so the caller continues with a grid that
            ' may be only partly rebuilt.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
