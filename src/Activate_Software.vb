Imports MySql.Data.MySqlClient

''' <summary>
''' Form that checks a serial number against the MySQL tables serials and serials_activations, lists
''' the activations already recorded for it, and registers or renews this installation. State flows
''' from BTN_Check_SN_Click, which fills the licence text fields, SN_Nr01 and SN_Is_Correct, to
''' BTN_Energopoihsh_Click, which reads all of them back. A check must therefore succeed before
''' activation is possible. The activation button is enabled only after a check loads the grid, and
''' it is disabled again whenever the serial number is unlocked for editing.
''' </summary>
Public Class Activate_Software
    ' =================================================================================================================
    Private ReadOnly TMP_DataSet As New DataSet                                                                         ' Εικονικό dataset για χρήση σε πίνακες
    ''' <summary>
    ''' Three-state image checkbox used as the editor of the Ενεργό grid column. The grid query
    ''' yields the strings "1" or "0", which match ValueChecked and ValueUnchecked. Any cell holding
    ''' "Pending" is drawn in the grayed state. Fr_Load_Default sets its images and style and
    ''' registers it with Grid_List.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
            .AllowGrayed = True,
            .ValueChecked = "1",
            .ValueUnchecked = "0",
            .ValueGrayed = "Pending",
            .Caption = "",
            .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
            .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
        }
    '
    Private SN_Is_Correct As Boolean = False                                                                            ' Έλεγχος ορθότητας SN
    ''' <summary>
    ''' Key (nr01) of the serials row found by the last check, paired with SN_Is_Correct above.
    ''' BTN_Check_SN_Click sets both together: to the row's ID and True on a match, and to empty and
    ''' False on no match or an error. It goes into every serials_activations query as the
    ''' serials_nr01 filter, and an empty value stops both the grid load and activation.
    ''' </summary>
    Private SN_Nr01 As String = ""                                                                                      ' Αριθμος Εγγραφής στο Serials
    ' =================================================================================================================
    Private Sub Software_Activation_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Order matters here. The wait form is shown first, and Fr_Load_Default equips the
        ' checkbox editor before Fr_Grid_Arxikopoihsh assigns it to the Ενεργό column. The four
        ' identity fields are filled before the stored serial is checked. The Finally closes the
        ' wait form on every path, although BTN_Check_SN_Click already closes it in its own
        ' Finally when triggered below.
        Try
            ' Έλεγχος αν το παράθυρο του SplashScreen είναι ενεργό
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Online έλεγχος Serial Number...")
            '
            Call Fr_Load_Default()                                                                                      ' Φόρτωση προεπιλογών
            Call Fr_Grid_Arxikopoihsh()                                                                                 ' Αρχικοποιηση πίνακα ιστορικού εντολών

            ' Ορισμός Στοιχείων Εφαρμογής
            TXT_App_ID.Text = MainForm.AppID                                                                            ' Εμφάνιση App ID
            ' App ID, PC ID, user name and install folder fill the identity fields. All four are
            ' concatenated into the activation code and written to serials_activations, and
            ' activation is refused if any of them is empty.
            TXT_PC_ID.Text = Fr_Get_CPU_ID()                                                                            ' Εμφάνιση PC ID
            TXT_User_ID.Text = SystemInformation.UserName                                                               ' Εμφάνιση User ID
            TXT_App_Path.Text = My.Application.Info.DirectoryPath                                                       ' Εμφάνιση διαδρομής εγκατάστασης

            ' Φόρτωση Στοιχείων Serial Number
            Dim SN_Values() As String = Fn_Load_Registry_SN_Values()                                                    ' Φόρτωση στοιχείων από το Registry
            ' The stored values are read by position: index 0 is a flag compared with the string
            ' "True", index 1 an expiry date parsed with CDate for the status line, index 2 the
            ' serial number and index 3 the installation description. When the flag is anything
            ' else, nothing is loaded and the status line keeps its designer text.
            If SN_Values(0) = "True" Then
                TXT_SN.Text = SN_Values(2).ToString()                                                                   ' Φόρτωση Serial Number
                TXT_Installation_Text.Text = SN_Values(3).ToString()                                                   ' Φόρτωση περιγραφής εγκατάστασης
                If TXT_SN.Text <> "" Then
                    ' PerformClick runs BTN_Check_SN_Click synchronously, so by the next line the
                    ' licence fields, SN_Nr01 and the activations grid reflect what the server
                    ' holds for this serial.
                    BTN_Check_SN.PerformClick()                                                                         ' Έλεγχος Serial Number
                    ' Only element 0 of the returned array is used here, compared with True. The
                    ' expiry shown comes from the stored registry value, not from the server date
                    ' just loaded, and the status turns green only when this check passes.
                    If Fr_Check_Serial_Number()(0) = True Then
                        TXT_Katastash_Energopoihshs.Text = "Ενεργή Εφαρμογή     ///     Serial Number: " & TXT_SN.Text & "     ///     Έως " & CDate(SN_Values(1)).ToString("dd-MM-yyyy")   ' Εμφάνιση πληροφοριών Serial Number
                        TXT_Katastash_Energopoihshs.BackColor = Color.LightGreen
                    End If
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Activate_Software_Shown)." & vbCrLf &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Κλείσιμο του SplashScreen αν είναι ακόμα ενεργό
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ' =================================================================================================================
    ' Windows Functions
    ' =================================================================================================================
#Region "Windows Functions"
    ''' <summary>
    ''' Gives the shared checkbox editor its checked, unchecked and grayed images and the SVG check
    ''' style, then adds it to Grid_List.RepositoryItems so the grid holds it. It is called once,
    ''' from the Load handler; an error only shows a message, and loading continues.
    ''' </summary>
    Private Sub Fr_Load_Default()                                                                                       ' Φορτώνει την αρχική κατάσταση του Form
        Try
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbCrLf &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the activations grid as a single band, GB_Adeies, holding eight columns. Each
    ''' FieldName must equal, character for character, an alias in the Installations query in
    ''' BTN_Check_SN_Click, because binding matches them by name. Columns and bands are cleared
    ''' first, so the layout is rebuilt from nothing each time this runs.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh()                                                                                  ' Αρχικοποίηση πίνακα ιστορικού εντολών
        Try
            With GV_List                                                                                                ' Καθαρισμός στηλών και γραμμών  
                .Columns.Clear()
                .Bands.Clear()
            End With

            ' Ρύθμιση εμφάνισης 
            GV_List.Appearance.FocusedCell.ForeColor = Color.Blue
            GV_List.Appearance.FocusedRow.ForeColor = Color.Blue

            ' Ρύθμιση λειτουργικότητας
            GV_List.OptionsCustomization.AllowColumnMoving = False                                                      ' Απαγόρευση μετακίνησης στηλών
            GV_List.OptionsCustomization.AllowSort = True                                                               ' Δυνατότητα ταξινόμησης
            GV_List.OptionsCustomization.AllowFilter = False                                                            ' Απαγόρευση φιλτραρίσματος
            GV_List.OptionsCustomization.AllowGroup = False                                                             ' Απαγόρευση ομαδοποίησης
            GV_List.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways           ' Προβολή κουμπιών πλοήγησης
            GV_List.OptionsView.ColumnAutoWidth = True                                                                  ' Προβολή στηλών όλων
            GV_List.OptionsView.RowAutoHeight = True                                                                    ' Προβολή γραμμών όλων
            GV_List.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True                           ' Αυτόματη προσαρμογή ύψους γραμμής επικεφαλίδας
            ' The footer must be on for the ΜΚ count summary to appear and for
            ' GV_List_CustomDrawFooterCell to have a cell to paint.
            GV_List.OptionsView.ShowFooter = True                                                                       ' Εμφάνιση υποσέλιδου
            GV_List.OptionsView.ShowGroupPanel = False                                                                  ' Απαγόρευση εμφάνισης πεδίου για ομαδοποίηση
            GV_List.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded   ' Εμφάνιση υποσέλιδου για ομαδοποίηση μόνο όταν ανοίγει
            GV_List.OptionsView.AllowCellMerge = False                                                                  ' Απαγόρευση συγχώνευσης κελιών
            GV_List.OptionsView.EnableAppearanceEvenRow = True                                                          ' Ενεργοποιεί τη δυνατότητα εναλλαγής χρωμάτων

            ' Ρύθμιση τύπου προβολής εργαλειοθήκης κατά το δεξιό κλικ
            GV_List.OptionsMenu.ShowGroupSummaryEditorItem = False                                                      ' Αποτροπή εμφάνισης summary editor group item
            GV_List.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False                           ' Απόκρυψη Add New Summary
            GV_List.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False                             ' Απόκρυψη τύπου summary
            GV_List.OptionsMenu.EnableFooterMenu = False                                                                ' Απενεργοποίηση για NO FOOTER
            GV_List.OptionsMenu.ShowConditionalFormattingItem = False                                                   ' Απόκρυψη Conditional Formating

            ' Ρύθμιση συμπεριφοράς αναζήτησης
            GV_List.OptionsFind.ShowFindButton = False                                                                  ' Απαγόρευση εμφάνισης κουμπιού αναζήτησης
            GV_List.OptionsFind.AllowFindPanel = False                                                                  ' Απαγόρευση εμφάνισης περιοχής αναζήτησης
            GV_List.OptionsFind.ShowCloseButton = False                                                                 ' Απαγόρευση εμφάνισης κουμπιού κλεισίματος των επιλογών αναζήτησης
            GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."                                                ' Εμφάνιση προεπιλεγμένου ετικέτα αναζήτησης
            GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter                              ' Συμπεριφορά αναζήτησης - Φιλτράρισμα
            GV_List.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused                   ' Ενεργοποίηση επεξεργασίας με ΜΟΝΟ απλό κλικ
            ' With Editable off and ReadOnly on, the grid is display-only. Activation rows change
            ' only through the UPDATE or INSERT in BTN_Energopoihsh_Click, after which the grid is
            ' reloaded.
            GV_List.OptionsBehavior.Editable = False                                                                    ' Απαγόρευση Επεξεργασίας Κελιών
            GV_List.OptionsBehavior.ReadOnly = True                                                                     ' Μόνο για ανάγνωση
            GV_List.OptionsSelection.MultiSelect = True                                                                 ' Ενεργοποίηση Πολλαπλής επιλογής
            ' Multi-select in CellSelect mode lets the user highlight ranges of cells even though
            ' none can be edited.
            GV_List.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

            ' Στήλες

            Dim Band01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "ΜΚ",
                .Visible = True
            }
            ' Shows the Ενεργό values through the checkbox editor: "1" draws the checked image and
            ' "0" the unchecked one.
            Dim Band02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Ενεργό",
                .Visible = True,
                .ColumnEdit = Col_Grid_Image_Checkbox
            }
            Dim Band03 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "ID Εφαρμογής",
                .Visible = True
            }
            Dim Band04 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "ID Υπολογιστή",
                .Visible = True
            }
            Dim Band05 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "ID Χρήστη",
                .Visible = True
            }
            Dim Band06 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Διαδρομή Εγκατάστασης",
                .Visible = True
            }
            Dim Band07 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Περιγραφή Εγκατάστασης",
                .Visible = True
            }
            Dim Band08 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Ημερομηνία Ενεργοποίησης",
                .Visible = True
            }
            ' Activation dates display as dd/MM/yyyy with slashes, whereas the licence expiry text
            ' fields use dd-MM-yyyy with dashes.
            Band08.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            Band08.DisplayFormat.FormatString = "dd/MM/yyyy"

            ' Δημιουργία band και πρόσθεση εικόνας στην κεφαλίδα
            Dim GB_Adeies As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                .Caption = "Στοιχεία Αδειών",
                .Name = "Στοιχεία Αδειών",
                .VisibleIndex = 1
            }

            GB_Adeies.ImageOptions.Image = My.Resources.boproduct_16x16          ' Πρόσθεση εικόνας στο band

            ' Προσθήκη των Views στη συλλογή της GridControl
            Grid_List.ViewCollection.Add(GV_List)

            ' Προσθήκη των Bands στη συλλογή του GridView
            GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {
                GB_Adeies
            })
            ' Προσθήκη Στήλων 
            GB_Adeies.Columns.Add(Band01)
            ' Columns appear left to right in the order they are added to the band, so this
            ' sequence fixes the grid layout.
            GB_Adeies.Columns.Add(Band02)
            GB_Adeies.Columns.Add(Band03)
            GB_Adeies.Columns.Add(Band04)
            GB_Adeies.Columns.Add(Band05)
            GB_Adeies.Columns.Add(Band06)
            GB_Adeies.Columns.Add(Band07)
            GB_Adeies.Columns.Add(Band08)

            ' Αλλαγή χρώματος φόντου κεφαλίδας
            GB_Adeies.AppearanceHeader.BackColor = Color.Aquamarine
            ' Styles every band header bold and centred, then copies each band's header colour
            ' onto its columns' headers. With only GB_Adeies present, all eight column headers
            ' become Aquamarine. The band colour is set just before the loop so the copy picks it
            ' up, and the footer painter later reuses the ΜΚ header colour.
            For NN As Integer = 0 To GV_List.Bands.Count - 1
                GV_List.Bands(NN).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_List.Bands(NN).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                For NNN As Integer = 0 To GV_List.Bands(NN).Columns.Count - 1
                    GV_List.Bands(NN).Columns(NNN).AppearanceHeader.BackColor = GV_List.Bands(NN).AppearanceHeader.BackColor
                    GV_List.Bands(NN).Columns(NNN).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Next
            Next
            '
            GV_List.Columns("ΜΚ").Width = 060 * MainForm.X_Ratio
            ' Base widths are multiplied by MainForm.X_Ratio: with a ratio of 1.5, the ID
            ' Υπολογιστή width of 180 becomes 270. Leading zeros are plain decimal in VB, so 060
            ' is sixty. With ColumnAutoWidth on, these widths act as relative shares of the view's
            ' width.
            GV_List.Columns("Ενεργό").Width = 050 * MainForm.X_Ratio
            GV_List.Columns("ID Εφαρμογής").Width = 080 * MainForm.X_Ratio
            GV_List.Columns("ID Υπολογιστή").Width = 180 * MainForm.X_Ratio
            GV_List.Columns("ID Χρήστη").Width = 130 * MainForm.X_Ratio
            GV_List.Columns("Διαδρομή Εγκατάστασης").Width = 240 * MainForm.X_Ratio
            GV_List.Columns("Περιγραφή Εγκατάστασης").Width = 210 * MainForm.X_Ratio
            GV_List.Columns("Ημερομηνία Ενεργοποίησης").Width = 080 * MainForm.X_Ratio

            ' Ορισμός στυλ κελιών (κέντρο, δεξιά, αριστερά)
            GV_List.Columns("ΜΚ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            '
            GV_List.Columns("ID Εφαρμογής").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            ' The identifier and date columns are centred; the two free-text columns keep the
            ' default alignment.
            GV_List.Columns("ID Υπολογιστή").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GV_List.Columns("ID Χρήστη").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GV_List.Columns("Ημερομηνία Ενεργοποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center


            ' Προσθήκη Fields στο Footer
            GV_List.Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))

            ' Προσθήκη Fields στα Όρια των GroupHeader
            GV_List.GroupSummary.Clear()
            ' Group summaries are cleared before two counts of ΜΚ are added, each with its own
            ' display format. AllowGroup is off, so users cannot group from the UI, and these
            ' summaries apply only to grouping set from code.
            GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", GV_List.Columns("ΜΚ"), "# {0} # "))

            ' Creating Items
            Dim GridGroupSumItem_Mk As New DevExpress.XtraGrid.GridGroupSummaryItem() With {
                .FieldName = "ΜΚ",
                .DisplayFormat = " [Σύνολο Ειδών = {0} ] ",
                .SummaryType = DevExpress.Data.SummaryItemType.Count
            }

            ' Adding Items
            GV_List.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {GridGroupSumItem_Mk})

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbCrLf &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Repaints only the footer cell of the visible ΜΚ column, which holds the record count. The
    ''' default drawing runs first. A blue rectangle then fills the whole cell, and a
    ''' one-pixel-smaller rectangle in the column header colour fills its inside, leaving a blue
    ''' frame. The count text is drawn on top in bold Tahoma 10, and Handled is set so the grid does
    ''' not draw over it. Any error is swallowed.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not CType(e.Column, DevExpress.XtraGrid.Columns.GridColumn).Visible Then Exit Sub                        ' Style μόνο στις εμφανιζόμενες στήλες
            If Not {"ΜΚ"}.Contains(CType(e.Column, DevExpress.XtraGrid.Columns.GridColumn).FieldName) Then Exit Sub

            e.DefaultDraw()

            ' Calculate rectangle for drawing
            Dim r As Rectangle = e.Bounds
            ' Inflate(-1, -1) shrinks every side by one pixel: bounds of 100 by 20 at (0,0) become
            ' 98 by 18 at (1,1), and the one-pixel strip around them keeps the blue fill.
            r.Inflate(-1, -1)

            ' Define the font style for the text
            Dim drawFont As Font = New Font("Tahoma", 10, FontStyle.Bold)

            ' Background Color
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(New SolidBrush(CType(e.Column, DevExpress.XtraGrid.Columns.GridColumn).AppearanceHeader.BackColor), r)
            ' The font is set on e.Appearance before DrawString so the count text uses it.
            e.Appearance.Font = drawFont

            ' Draw the text in the specified rectangle
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)

            ' Mark the event as handled to prevent further default custom drawing
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub
#End Region
    ' =================================================================================================================
    ' Controls Functions
    ' =================================================================================================================
#Region "Controls Functions"
    ''' <summary>
    ''' Unlocks the serial number for editing and disables both this button and activation. The new
    ''' text cannot be activated until BTN_Check_SN_Click locks the field and reloads the grid,
    ''' which re-enables both.
    ''' </summary>
    Private Sub BTN_SN_Change_Click(sender As Object, e As EventArgs) Handles BTN_SN_Change.Click
        TXT_SN.Properties.ReadOnly = False
        BTN_SN_Change.Enabled = False
        BTN_Energopoihsh.Enabled = False
        TXT_SN.Focus()
    End Sub
    ''' <summary>
    ''' Looks up the entered serial on the server, fills the licence fields, sets SN_Nr01 and
    ''' SN_Is_Correct, and loads this serial's activations into the grid. The Load handler also runs
    ''' it through PerformClick, and so does a successful activation. Its Finally closes the wait
    ''' form whichever way it exits.
    ''' </summary>
    Private Sub BTN_Check_SN_Click(sender As Object, e As EventArgs) Handles BTN_Check_SN.Click
        Try
            ' Εμφάνιση SplashScreen για ένδειξη διαδικασίας
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Online έλεγχος Serial Number...")
            ' DoEvents processes pending window messages so the wait form can paint before the
            ' blocking database call.
            Application.DoEvents()
            '
            TXT_SN.Properties.ReadOnly = True
            ' The field is locked again, so the checked text can only change through
            ' BTN_SN_Change, which also disables activation.
            BTN_SN_Change.Enabled = True

            ' Ορισμός Στοιχείων Serial Number
            If TXT_SN.Text <> "" Then
                ' Takes at most one enabled serials row matching the escaped text. The subquery
                ' counts its serials_activations rows with energo = '1', giving the licences in
                ' use beside the total in Pos. ElementAtOrDefault(0) yields Nothing when no row
                ' comes back, which leads to the no-match branch below. The aliases are the names
                ' read back from DT_Values.
                Dim DT_Values As DataRow = SN_RETURN_TABLE("SELECT
                        nr01                        AS `ID`,
                        nr01_a01                    AS `ID Πελάτη`,
                        stoixeia_Pelath             AS `Στοιχεία Πελάτη`,
                        Pos                         AS `Ποσότητα Αδειών`,
                        (SELECT COUNT(nr01) FROM serials_activations WHERE serials_activations.serials_nr01 = serials.nr01 AND energo = '1') AS `Ενεργές Άδειες`,
                        CAST(End_Date AS DATETIME)  AS `Ημερομηνία Λήξης Αδειών`
                    FROM serials
                    WHERE SN = '" & MySqlHelper.EscapeString(TXT_SN.Text) & "' AND enabled = '1'
                    LIMIT 1", "SN").AsEnumerable().ElementAtOrDefault(0)                                               ' Αποτέλεσμα Serial Number
                ' No match resets every licence field and the shared state. The expiry placeholder
                ' 01-01-2000 is in the past, and SN_Is_Correct = False blocks activation at its
                ' first guard.
                If DT_Values Is Nothing Then
                    SN_Nr01 = ""
                    TXT_ID_Pelath.Text = ""
                    TXT_Stoixeia_Idiokthth.Text = ""
                    TXT_Adeies_Synolo.Text = "0"
                    TXT_Adeies_Energopoihmenes.Text = "0"
                    TXT_Adeies_Hm_Lhkshs.Text = "01-01-2000"
                    SN_Is_Correct = False
                    If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                    DevExpress.XtraEditors.XtraMessageBox.Show("Το Serial Number δεν είναι σωστό ή δεν είναι ενεργό", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    SN_Nr01 = DT_Values("ID").ToString()
                    TXT_ID_Pelath.Text = DT_Values("ID Πελάτη").ToString()
                    TXT_Stoixeia_Idiokthth.Text = DT_Values("Στοιχεία Πελάτη").ToString()
                    TXT_Adeies_Synolo.Text = DT_Values("Ποσότητα Αδειών").ToString()
                    TXT_Adeies_Energopoihmenes.Text = DT_Values("Ενεργές Άδειες").ToString()
                    ' CDate reads the DATETIME, and the resulting dd-MM-yyyy text is what
                    ' BTN_Energopoihsh_Click later parses again with CDate, feeds into the
                    ' activation code and saves to the registry.
                    TXT_Adeies_Hm_Lhkshs.Text = CDate(DT_Values("Ημερομηνία Λήξης Αδειών")).ToString("dd-MM-yyyy")
                    SN_Is_Correct = True
                End If
            Else
                ' An empty serial leaves SN_Nr01 and the other fields as they were, and the grid
                ' reload below is skipped because it requires non-empty text.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε συμπληρώσει Serial Number.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' Φόρτωση του πίνακα εφαρμογών/ενεργοποιήσεων
            If TXT_SN.Text <> "" And SN_Nr01 <> "" Then
                ' Lists every activation row of the found serial. energo is normalised to the
                ' strings '1' or '0' so it matches the checkbox editor's values, and each alias
                ' equals a FieldName set up in Fr_Grid_Arxikopoihsh.
                Dim Sql_Select = "SELECT
                        nr01                                AS `ΜΚ`,
                        IF(energo = '1', '1', '0')          AS `Ενεργό`,
                        App_ID                              AS `ID Εφαρμογής`,
                        PC_ID                               AS `ID Υπολογιστή`,
                        User_ID                             AS `ID Χρήστη`,
                        App_Path                            AS `Διαδρομή Εγκατάστασης`,
                        Installation_Text                   AS `Περιγραφή Εγκατάστασης`,
                        CAST(Hm_Energopoihshs AS DATETIME)  AS `Ημερομηνία Ενεργοποίησης`
                    FROM serials_activations
                    WHERE serials_nr01 = '" & SN_Nr01 & "'
                    ORDER BY 'ID'"
                ' A DataSet cannot hold two tables with the same name, so the previous
                ' Installations table is removed before the fresh one is added and bound.
                If TMP_DataSet.Tables.Contains("Installations") Then TMP_DataSet.Tables.Remove("Installations")
                TMP_DataSet.Tables.Add(SN_RETURN_TABLE(Sql_Select, "Installations"))
                Grid_List.DataSource = TMP_DataSet.Tables("Installations")
                ' Activation becomes possible only after a serial has been found and its
                ' activations loaded.
                BTN_Energopoihsh.Enabled = True
            End If

        Catch ex As Exception
            ' Any failure resets the same fields and state as a missing serial, so activation
            ' cannot run on partly loaded data.
            SN_Nr01 = ""
            TXT_ID_Pelath.Text = ""
            TXT_Stoixeia_Idiokthth.Text = ""
            TXT_Adeies_Synolo.Text = "0"
            TXT_Adeies_Energopoihmenes.Text = "0"
            TXT_Adeies_Hm_Lhkshs.Text = "01-01-2000"
            SN_Is_Correct = False
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Check_SN_Click)." & vbCrLf &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path; when this handler was started by PerformClick, the caller's
            ' wait form is closed here as well.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' After confirmation, replaces the App ID with the value from Regenerate_AppID, marks the
    ''' application inactive in red and clears the installation description. The next activation
    ''' then finds no serials_activations row for the new App ID, so it is handled as a first
    ''' activation and needs a freshly typed description.
    ''' </summary>
    Private Sub BTN_Generate_AppID_Click(sender As Object, e As EventArgs) Handles BTN_Generate_AppID.Click
        Try
            If DevExpress.XtraEditors.XtraMessageBox.Show("Εκτελέστε επανέκδοση ID μόνο αν πρόκειται για αντίγραφο εφαρμογής ή αδυναμία ενεργοποίησης." & vbCrLf & vbCrLf &
                                                                 " Θέλετε να γίνει επανέκδοση ID ?", "Μήνυμα Επιβεβαίωσης",
                                                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                TXT_App_ID.Text = Regenerate_AppID()
                TXT_Katastash_Energopoihshs.Text = "Ανενεργή Εφαρμογή"
                TXT_Katastash_Energopoihshs.BackColor = Color.Red
                TXT_Installation_Text.Text = ""
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Generate_AppID_Click)." & vbCrLf &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Registers or renews this installation for the checked serial. The guards run in order, and
    ''' each closes the wait form and exits. They require a completed check, non-empty identity
    ''' fields, a description, a description no other App ID uses, an unexpired licence, and a free
    ''' licence unless this App ID already has a row. Only then is the code built, the database
    ''' written, the registry saved and the serial checked again.
    ''' </summary>
    Private Sub BTN_Energopoihsh_Click(sender As Object, e As EventArgs) Handles BTN_Energopoihsh.Click
        Try
            ' Εμφάνιση SplashScreen για ένδειξη διαδικασίας
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Εκτέλεση ενεργοποίησης...")
            Application.DoEvents()

            ' Κριτήρια
            If SN_Is_Correct = False Or TXT_ID_Pelath.Text = "" OrElse SN_Nr01 = "" Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Το Serial Number δεν είναι σωστό ή δεν έχετε εκτελέσει έλεγχο ορθότητας.",
                                                   "Μήνυμα Σφάλματος",
                                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If TXT_App_ID.Text = "" Or TXT_PC_ID.Text = "" Or TXT_User_ID.Text = "" Or TXT_App_Path.Text = "" Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα στα στοιχεία IDs. Επικοινωνήστε με τον κατασκευαστή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If TXT_Installation_Text.Text = "" Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε συμπληρώσει [Περιγραφή Εγκατάστασης] ως περιγραφή αναγνώρισης.",
                                                           "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            '
            ' Έλεγχος αν υπάρχει η ίδια περιγραφή εγκατάστασης για διαφορετικό App_ID
            Dim Installation_Text_Check As Integer = SN_RETURN_SINGLE_VALUE_INT("SELECT
                        COUNT(nr01)
                    FROM serials_activations
                    WHERE serials_nr01      =  '" & SN_Nr01 & "'
                      AND App_ID            <> '" & MySqlHelper.EscapeString(TXT_App_ID.Text) & "'
                      AND installation_text =  '" & MySqlHelper.EscapeString(TXT_Installation_Text.Text) & "'")
            ' The count covers rows of the same serial whose App_ID differs from this one but
            ' whose description equals the typed text. Any such row rejects the activation, so
            ' each description stays with one App ID. Reusing this App ID's own description on
            ' renewal is allowed.
            If Installation_Text_Check > 0 Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Η [Περιγραφή Εγκατάστασης] υπάρχει ήδη σε άλλο ID εφαρμογής.",
                                                           "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Έλεγχος για λήξη αδειών
            If CDate(TXT_Adeies_Hm_Lhkshs.Text) <= Date.Today Then
                ' Reached when the expiry date parsed back from its text field is today or
                ' earlier, so a licence ending today already counts as expired.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Οι άδειες έχουν λήξει. Ανανεώστε τις άδειες.",
                                                   "Μήνυμα Σφάλματος",
                                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Looks up the row this App ID already has under the serial. The code treats a result
            ' above zero as that row's nr01 and zero or less as no row, which decides below
            ' between renewal and first activation.
            Dim Nr01_App_ID As Integer = SN_RETURN_SINGLE_VALUE_INT("SELECT
                    nr01
                FROM serials_activations
                WHERE serials_nr01        = '" & SN_Nr01 & "'
                  AND App_ID              = '" & MySqlHelper.EscapeString(TXT_App_ID.Text) & "'")

            ' Έλεγχου αν υποστηρίζεται άλλη μία ενεργοποίηση
            If CInt(TXT_Adeies_Energopoihmenes.Text) >= CInt(TXT_Adeies_Synolo.Text) And Nr01_App_ID <= 0 Then
                ' Reached only for a new App ID once the licences are used up. With 5 in Pos and 5
                ' active, a new App ID stops here, while an App ID that already has a row
                ' continues to renewal. The counts are those loaded by the last check.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Οι άδειες δεν επαρκούν. Προμηθευτείτε περισσότερες άδειες.",
                                                               "Μήνυμα Σφάλματος",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Δημιουργία κωδικού ενεργοποίησης
            Dim ActivationCode As String = Fr_Encrypt_Me(TXT_Adeies_Hm_Lhkshs.Text &
                                                         TXT_SN.Text &
                                                         TXT_App_ID.Text &
                                                         TXT_PC_ID.Text &
                                                         TXT_User_ID.Text & "[[Path]]" &
                                                         TXT_App_Path.Text, 2)

            ' The code input joins, in this order, the expiry text, serial, App ID, PC ID, user
            ' name, the literal [[Path]] and the install folder, and it is passed to Fr_Encrypt_Me
            ' with 2. An empty result stops the process before anything is written to the database
            ' or registry.
            If ActivationCode = "" Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Αδύνατη Ενεργοποίηση. Το παραγόμενο κλειδί δεν είναι σωστό.",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' An existing row is reactivated with energo '1', today's renewal date and the current
            ' description. Otherwise a new row is inserted with both the activation and the
            ' renewal dates set to today. Dates are written as yyyy-MM-dd text.
            If Nr01_App_ID > 0 Then
                ' Ανανέωση στα λειτουργούντα
                SΝ_DATABASE_UPDATE("UPDATE serials_activations SET 
energo             = '1', 
Hm_Tel_Ananewshs   = '" & Date.Today.ToString("yyyy-MM-dd") & "', 
Installation_Text  = '" & MySqlHelper.EscapeString(TXT_Installation_Text.Text) & "' 
WHERE nr01 = '" & Nr01_App_ID & "'")
            Else
                ' Καταχώρηση στα λειτουργούντα
                SΝ_DATABASE_UPDATE("INSERT INTO serials_activations (serials_nr01, energo, App_ID, PC_ID, User_ID, App_Path, Installation_Text, Hm_Energopoihshs, Hm_Tel_Ananewshs)" &
                                   " VALUES ('" & SN_Nr01 & "', 
'1', 
'" & MySqlHelper.EscapeString(TXT_App_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_PC_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_User_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_App_Path.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Installation_Text.Text) & "', 
'" & Date.Today.ToString("yyyy-MM-dd") & "', 
'" & Date.Today.ToString("yyyy-MM-dd") & "')")
            End If

            ' Αποθήκευση στοιχείων στο Registry
            Fr_Save_To_Registry_SN_Values(New String() {
                                          TXT_Adeies_Hm_Lhkshs.Text,        ' Account Expiration
                                          TXT_SN.Text,                      ' Serial Number
                                          TXT_Installation_Text.Text,       ' Account Activation Description
                                          ActivationCode                    ' Account Activation Code
                                      })

            ' Επανέλεγχος του ενεργού SN
            Dim SN_Values As String() = Fr_Check_Serial_Number()
            ' Fr_Check_Serial_Number runs again after the registry is written: element 0 compared
            ' with True decides success, and element 1 supplies the serial shown in the status
            ' line. PerformClick then re-runs the check so the counts and grid include the row
            ' just written, and its Finally closes the wait form.
            If SN_Values(0) = True Then
                ' Έλεγχος SN
                BTN_Check_SN.PerformClick()

                '  Ενημέρωση Status 
                TXT_Katastash_Energopoihshs.Text = "Ενεργή Εφαρμογή     ///     Serial Number: " &
                                               SN_Values(1) &
                                               "     ///     Έως " & TXT_Adeies_Hm_Lhkshs.Text
                TXT_Katastash_Energopoihshs.BackColor = Color.LightGreen

                ' Κλείσιμο του SplashScreen μόλις ενεργοποιηθεί η εφαρμογή
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                ' Nr01_App_ID still holds the value found before the write, so it tells a renewal
                ' apart from a first activation.
                If Nr01_App_ID > 0 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Η ανανέωση άδειας ολοκληρώθηκε επιτυχώς.",
                                                               "Μήνυμα Ενημέρωσης",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Η ενεργοποίηση άδειας ολοκληρώθηκε επιτυχώς.",
                                                               "Μήνυμα Ενημέρωσης",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' Κλείσιμο του SplashScreen
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                ' The database row and the registry values were already written by this point;
                ' only the status line shows inactive.
                TXT_Katastash_Energopoihshs.Text = "Ανενεργή Εφαρμογή"
                TXT_Katastash_Energopoihshs.BackColor = Color.Red
                '
                DevExpress.XtraEditors.XtraMessageBox.Show("Η διαδικασία δεν ολοκληρώθηκε επιτυχώς.",
                                                           "Μήνυμα Ενημέρωσης",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Κλείσιμο του SplashScreen
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The wait form is closed before this message and again after the Try; the visibility
            ' test makes the second close do nothing when it is already gone.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Energopoihsh_Click)." & vbCrLf &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Κλείσιμο του SplashScreen
        If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
    End Sub
#End Region
    ''' <summary>
    ''' Disposes the form once it has closed.
    ''' </summary>
    Private Sub Software_Activation_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub
End Class
