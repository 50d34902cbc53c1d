' Builds and styles a read-only banded DevExpress grid view that lists services with linked
' stock-item, subscription, financial and record-audit fields. The view is reset, its options are
' set, and its columns are created and placed in three bands before it is added to Grid_List. A
' saved layout from Load_Grid_Layout is applied if one exists; otherwise default colours, widths
' scaled by MainForm.X_Ratio and footer summaries are applied. Cell merging is then set per
' column. Last, the financial columns are removed for users that Check_User_Access does not grant
' the extra financial right.
Imports System.IO
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Works on the form-level view GV_Katakermatismenes_Yphresies and the shared repository item
    ''' Col_Grid_Image_Checkbox. Any exception jumps to the Catch, which skips every later step in
    ''' the Try; the Finally still runs.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh_Yphresies_Me_Katakermatismo()
        Try
            ' Columns and bands are cleared first, so each call starts from an empty view and does
            ' not stack new columns on old ones.
            With GV_Katakermatismenes_Yphresies
                .Name = "View_Katakermatismenes_Yphresies"
                .ViewCaption = "Κατακερματισμένες Υπηρεσίες"
                .Columns.Clear()
                .Bands.Clear()
                ' These flags set what a saved layout holds: appearance, data settings such as
                ' sorting, and format rules. When a layout is restored below, it brings back these
                ' settings as well as positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                ' Users may move and sort columns but cannot filter or group, and the find panel
                ' is turned off below.
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True        'ΚΑΘ' ΟΡΙΣΜΟΝ ΤΟ ΕΠΙΤΡΕΠΩ ΕΤΣΙ WORD WRAP
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True           'ΚΑΘ' ΟΡΙΣΜΟΝ ΤΟ ΕΠΙΤΡΕΠΩ ΕΤΣΙ WORD WRAP
                ' The footer must be on for the column summaries added in the default branch to be
                ' seen.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = True                'ΑΠΑΡΑΙΤΗΤΕΣ ΚΑΙ ΟΙ ΔΥΟ ΡΥΘΜΙΣΕΙΣ ΓΙΑ ΤΙΣ ΣΥΝΕΝΩΣΕΙΣ ΚΕΛΙΩΝ
                .OptionsView.EnableAppearanceEvenRow = True      'ΑΠΑΡΑΙΤΗΤΕΣ ΚΑΙ ΟΙ ΔΥΟ ΡΥΘΜΙΣΕΙΣ ΓΙΑ ΤΙΣ ΣΥΝΕΝΩΣΕΙΣ ΚΕΛΙΩΝ
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused       'ΔΕΝ ΔΟΥΛΕΥΕΙ ΟΤΑΝ ΕΙΝΑΙ ΕΠΑΝΩ ΑΠΟ ΑΥΤΟ ΚΑΙ ΜΕΓΑΛΥΤΕΡΟ ΑΠΟ ΜΙΑ ΤΙΜΗ ΓΙΑΤΙ ΚΑΤΙ ΚΑΝΕΙ ΛΑΘΟΣ
                ' The grid is for viewing only. With MultiSelect in CellSelect mode, a user can
                ' mark a block of cells to copy, and only values are copied because headers are
                ' excluded.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True                         'για χαρακτήρες στήλη πρέπει να είναι False διαφορετικά κάνει copy όλες τις στήλες ενώ διαλέγω μόνο μία!!!!! ΜΟΝΟ ΓΙΑ ΑΡΙΘΜΟΥΣ
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect    'ΠΡΕΠΕΙ ΝΑ ΕΙΝΑΙ CellSelect άν και παντού έχω MS....... (μπορεί να είναι rowselect)
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = PasteMode.Update
            End With

            ' Each FieldName must match a column name in the bound data. The same strings are the
            ' keys for the Columns("...") lookups below and for the removal list in
            ' Fr_Remove_Extra_Financial_Columns, so a renamed field must be changed in all of
            ' these places.
            Dim Col_Ekdoshs_Kodikos = New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
            ' Hidden columns stay in the view and keep their data. This one still takes part in
            ' cell merging further down.
            Dim Col_Ekdoshs_Kodikos_Katakermatismou = New BandedGridColumn With {.FieldName = "Κωδ. Υπηρεσίας Κατακερματισμού", .Visible = False}
            ' Both active-flag columns share the form's image checkbox editor instead of showing a
            ' raw value.
            Dim Col_Ekdoshs_Energh = New BandedGridColumn With {.FieldName = "Ενεργή", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            Dim Col_Ekdoshs_Perigrafi = New BandedGridColumn With {.FieldName = "Περιγραφή Υπηρεσίας", .Visible = True}
            Dim Col_Ekdoshs_Kodikos_2 = New BandedGridColumn With {.FieldName = "ΜΚ Είδους Αποθήκης", .Visible = False}
            Dim Col_Ekdoshs_Kodikos_123 = New BandedGridColumn With {.FieldName = "Κωδ. Είδους Αποθήκης", .Visible = True}
            Dim Col_Ekdoshs_Perigrafi_2 = New BandedGridColumn With {.FieldName = "Περιγραφή Είδους Αποθήκης", .Visible = True}
            Dim Col_Ekdoshs_Active_Eidous_Apothikhs = New BandedGridColumn With {.FieldName = "Ενεργό Είδος Αποθήκης", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            Dim Col_Ekdoshs_Timh_Polhshs_Eidous_Apothikhs = New BandedGridColumn With {.FieldName = "Τιμή Πώλησης Είδους Αποθήκης", .Visible = True}
            Dim Col_Ekdoshs_Periodikotita_Ananewshs = New BandedGridColumn With {.FieldName = "Περιοδικότητα Ανανέωσης", .Visible = True}
            Col_Ekdoshs_Timh_Polhshs_Eidous_Apothikhs.DisplayFormat.FormatType = FormatType.Numeric
            ' For example, a value of 1234.5 is shown with two decimals, a thousands separator
            ' from the current culture and a trailing euro sign.
            Col_Ekdoshs_Timh_Polhshs_Eidous_Apothikhs.DisplayFormat.FormatString = "#,0.00 €"

            Dim Ekdoshs_ActiveSub = New BandedGridColumn With {.FieldName = "Ενεργές Συνδρομές", .Visible = True}
            Dim Ekdoshs_InActiveSub = New BandedGridColumn With {.FieldName = "Ανενεργές Συνδρομές", .Visible = True}
            Dim Ekdoshs_Agores = New BandedGridColumn With {.FieldName = "Αγορές", .Visible = True}
            Dim Ekdoshs_Polhseis = New BandedGridColumn With {.FieldName = "Πωλήσεις", .Visible = True}
            Dim Ekdoshs_Kerdos = New BandedGridColumn With {.FieldName = "Κέρδος", .Visible = True}
            Dim Ekdoshs_Pososto_Kerdous = New BandedGridColumn With {.FieldName = "Ποσοστό Κέρδους", .Visible = True}
            Ekdoshs_Agores.DisplayFormat.FormatType = FormatType.Numeric
            Ekdoshs_Agores.DisplayFormat.FormatString = "#,0.00 €"
            Ekdoshs_Polhseis.DisplayFormat.FormatType = FormatType.Numeric
            Ekdoshs_Polhseis.DisplayFormat.FormatString = "#,0.00 €"
            Ekdoshs_Kerdos.DisplayFormat.FormatType = FormatType.Numeric
            Ekdoshs_Kerdos.DisplayFormat.FormatString = "#,0.00 €"
            Ekdoshs_Pososto_Kerdous.DisplayFormat.FormatType = FormatType.Numeric
            ' "p2" multiplies by 100, so a stored 0.125 displays as 12.50 percent. The data must
            ' hold a fraction, not a percentage.
            Ekdoshs_Pososto_Kerdous.DisplayFormat.FormatString = "p2"

            Dim Col_Ekdoshs_Hm_Eggrafhs = New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim Col_Ekdoshs_Xrhsths_Eggrafhs = New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim Col_Ekdoshs_Hm_Teleutaias_Allaghs = New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
            Dim Col_Ekdoshs_Xrhsths_Teleutaias_Allaghs = New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
            Col_Ekdoshs_Hm_Eggrafhs.DisplayFormat.FormatType = FormatType.DateTime
            ' Audit dates are shown to the second in day/month/year order.
            Col_Ekdoshs_Hm_Eggrafhs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            Col_Ekdoshs_Hm_Teleutaias_Allaghs.DisplayFormat.FormatType = FormatType.DateTime
            Col_Ekdoshs_Hm_Teleutaias_Allaghs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            ' VisibleIndex sets the order of the bands from left to right. Band_C starts hidden,
            ' so the audit columns appear only if the user shows the band or a restored layout
            ' makes it visible.
            Dim Band_A = New GridBand() With {.Caption = "Στοιχεία Υπηρεσίας", .Name = "Στοιχεία Υπηρεσίας", .VisibleIndex = 1}
            Dim Band_B = New GridBand() With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}
            Dim Band_C = New GridBand() With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 3, .Visible = False}
            Band_A.ImageOptions.Image = My.Resources.differentoddevenpages_16x16
            Band_B.ImageOptions.Image = My.Resources.currency_16x16
            Band_C.ImageOptions.Image = My.Resources.Record_Info_16x16
            ' Registers the view with the Grid_List grid control before bands and columns are
            ' attached to it.
            Grid_List.ViewCollection.Add(GV_Katakermatismenes_Yphresies)
            GV_Katakermatismenes_Yphresies.Bands.AddRange({Band_A, Band_B, Band_C})

            ' Adding a column to a band also puts it in the view's Columns collection, which the
            ' name lookups in the default branch depend on.
            Band_A.Columns.Add(Col_Ekdoshs_Kodikos)
            Band_A.Columns.Add(Col_Ekdoshs_Kodikos_Katakermatismou)
            Band_A.Columns.Add(Col_Ekdoshs_Energh)
            Band_A.Columns.Add(Col_Ekdoshs_Perigrafi)
            Band_A.Columns.Add(Col_Ekdoshs_Kodikos_2)
            Band_A.Columns.Add(Col_Ekdoshs_Kodikos_123)
            Band_A.Columns.Add(Col_Ekdoshs_Perigrafi_2)
            Band_A.Columns.Add(Col_Ekdoshs_Active_Eidous_Apothikhs)
            Band_A.Columns.Add(Col_Ekdoshs_Timh_Polhshs_Eidous_Apothikhs)
            Band_A.Columns.Add(Col_Ekdoshs_Periodikotita_Ananewshs)

            Band_B.Columns.Add(Ekdoshs_ActiveSub)
            Band_B.Columns.Add(Ekdoshs_InActiveSub)
            Band_B.Columns.Add(Ekdoshs_Agores)
            Band_B.Columns.Add(Ekdoshs_Polhseis)
            Band_B.Columns.Add(Ekdoshs_Kerdos)
            Band_B.Columns.Add(Ekdoshs_Pososto_Kerdous)

            Band_C.Columns.Add(Col_Ekdoshs_Hm_Eggrafhs)
            Band_C.Columns.Add(Col_Ekdoshs_Xrhsths_Eggrafhs)
            Band_C.Columns.Add(Col_Ekdoshs_Hm_Teleutaias_Allaghs)
            Band_C.Columns.Add(Col_Ekdoshs_Xrhsths_Teleutaias_Allaghs)

            ' The saved layout is looked up by form name and view name. Nothing means no layout is
            ' saved, which leads to the default branch.
            Dim Theseis = Load_Grid_Layout(Name, GV_Katakermatismenes_Yphresies.Name)
            If Theseis IsNot Nothing Then
                Dim Theseis_KatMen_Ypir_MemoryStream As New MemoryStream(Theseis)
                ' A saved layout replaces what the default branch would apply, including header
                ' colours, widths and footer summaries. None of those defaults run when a layout
                ' exists.
                GV_Katakermatismenes_Yphresies.RestoreLayoutFromStream(Theseis_KatMen_Ypir_MemoryStream)
            Else
                ' The band colours must be set before the loop below, because the loop copies each
                ' band's colour to its columns' headers.
                Band_A.AppearanceHeader.BackColor = Color.Aquamarine
                Band_B.AppearanceHeader.BackColor = Color.LightYellow
                Band_C.AppearanceHeader.BackColor = Color.SkyBlue
                'ΚΕΝΤΡΑΡΙΣΜΑ ΚΕΦΑΛΙΔΩΝ BAND ΚΑΙ ΕΜΦΑΝΙΣΗ ΔΥΝΑΜΙΚΗ ΣΤΗΝ ΕΠΙΚΕΦΑΛΙΔΑ ΤΩΝ ΣΤΗΛΩΝ
                For i = 0 To GV_Katakermatismenes_Yphresies.Bands.Count - 1
                    GV_Katakermatismenes_Yphresies.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    GV_Katakermatismenes_Yphresies.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For j = 0 To GV_Katakermatismenes_Yphresies.Bands(i).Columns.Count - 1
                        ' For example, every column under Band_B gets a LightYellow header to
                        ' match its band.
                        GV_Katakermatismenes_Yphresies.Bands(i).Columns(j).AppearanceHeader.BackColor = GV_Katakermatismenes_Yphresies.Bands(i).AppearanceHeader.BackColor
                        GV_Katakermatismenes_Yphresies.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next i
                ' Widths scale with MainForm.X_Ratio. At a ratio of 1.25, 100 becomes 125 and 320
                ' becomes 400. A name missing from Columns returns Nothing, and the next member
                ' access then throws into the Catch.
                GV_Katakermatismenes_Yphresies.Columns("Κωδ.").Width = 100 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Κωδ. Υπηρεσίας Κατακερματισμού").Width = 100 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Ενεργή").Width = 50 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Περιγραφή Υπηρεσίας").Width = 320 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("ΜΚ Είδους Αποθήκης").Width = 90 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Κωδ. Είδους Αποθήκης").Width = 90 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Περιγραφή Είδους Αποθήκης").Width = 320 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Ενεργό Είδος Αποθήκης").Width = 80 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Τιμή Πώλησης Είδους Αποθήκης").Width = 100 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Περιοδικότητα Ανανέωσης").Width = 100 * MainForm.X_Ratio

                ' Codes and the renewal period are centred. Descriptions keep the default
                ' alignment.
                GV_Katakermatismenes_Yphresies.Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_Katakermatismenes_Yphresies.Columns("Κωδ. Υπηρεσίας Κατακερματισμού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_Katakermatismenes_Yphresies.Columns("ΜΚ Είδους Αποθήκης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_Katakermatismenes_Yphresies.Columns("Κωδ. Είδους Αποθήκης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_Katakermatismenes_Yphresies.Columns("Περιοδικότητα Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' The financial columns get widths here even though they may be removed in the
                ' Finally for users without the right.
                GV_Katakermatismenes_Yphresies.Columns("Ενεργές Συνδρομές").Width = 90 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Ανενεργές Συνδρομές").Width = 90 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Αγορές").Width = 110 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Πωλήσεις").Width = 110 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Κέρδος").Width = 110 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Ποσοστό Κέρδους").Width = 85 * MainForm.X_Ratio

                ' These widths apply to the band that starts hidden and take effect once it is
                ' shown.
                GV_Katakermatismenes_Yphresies.Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                GV_Katakermatismenes_Yphresies.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                GV_Katakermatismenes_Yphresies.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_Katakermatismenes_Yphresies.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' A Count summary on the code column shows the number of rows in the footer, for
                ' example "# 12 # ".
                GV_Katakermatismenes_Yphresies.Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))  '(prepei na einai ousiastika sto group by column kai sumfwna me katigoria kanw summary)
                ' The grid computes Sum and Count items by itself.
                GV_Katakermatismenes_Yphresies.Columns("Ενεργές Συνδρομές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ενεργές Συνδρομές", "# {0} # "))
                GV_Katakermatismenes_Yphresies.Columns("Ανενεργές Συνδρομές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ανενεργές Συνδρομές", "# {0} # "))
                ' Items of type Custom get their value only through the view's
                ' CustomSummaryCalculate event, not from the grid's own totals.
                GV_Katakermatismenes_Yphresies.Columns("Αγορές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Αγορές", "{0:0,#.00} € "))
                GV_Katakermatismenes_Yphresies.Columns("Πωλήσεις").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πωλήσεις", "{0:0,#.00} € "))
                GV_Katakermatismenes_Yphresies.Columns("Κέρδος").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Κέρδος", "{0:0,#.00} € "))
                ' The footer format does not multiply by 100, unlike the "p2" cell format. A
                ' summary value of 12.5 is shown as "12.50 %".
                GV_Katakermatismenes_Yphresies.Columns("Ποσοστό Κέρδους").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Ποσοστό Κέρδους", "{0:0,#.00} % "))
            End If

            ' Merging is turned on for the whole view but off for every column here. Only the four
            ' columns below are turned back on. This runs in both branches, so it overrides any
            ' merge setting in a restored layout.
            For Each Col As BandedGridColumn In GV_Katakermatismenes_Yphresies.Columns
                Col.OptionsColumn.AllowMerge = DefaultBoolean.False
            Next
            ' Adjacent rows with equal values in these columns are drawn as one cell, for example
            ' two rows that share the same hidden split-service code.
            Col_Ekdoshs_Kodikos_Katakermatismou.OptionsColumn.AllowMerge = DefaultBoolean.True
            Ekdoshs_Agores.OptionsColumn.AllowMerge = DefaultBoolean.True
            Ekdoshs_Kerdos.OptionsColumn.AllowMerge = DefaultBoolean.True
            Ekdoshs_Pososto_Kerdous.OptionsColumn.AllowMerge = DefaultBoolean.True

        Catch ex As Exception
            ' The error is shown but not rethrown, so the caller goes on with a partly built view.
            ' The inner exception's full text is added when there is one.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Yphresies_Me_Katakermatismo)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'ΑΦΑΙΡΩ ΤΙΣ ΣΤΗΛΕΣ ΜΕ ΤΑ EXTRA ΟΙΚONOMIKA ΣΤΟΙΧΕΙΑ
            ' This comes after the layout restore, so a saved layout cannot bring these columns
            ' back. It runs in Finally, so an exception earlier in the method does not skip it.
            Fr_Remove_Extra_Financial_Columns(GV_Katakermatismenes_Yphresies)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the financial columns (Αγορές, Πωλήσεις, Κέρδος, Ποσοστό Κέρδους) from the view for a
    ''' user without the right to see them. They are removed rather than hidden, so they are not
    ''' offered for re-showing, and their footer summaries and icon rules go with them.
    ''' </summary>
    Private Sub Fr_Remove_Extra_Financial_Columns(View As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Only an explicit False from the access check removes columns. The check uses the current
        ' user, a module name and a right name.
        If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Προβολή Extra Οικονομικών Στοιχείων") = False Then
            ' The loop runs over a fixed array of names instead of View.Columns, so the collection
            ' is never changed while it is being enumerated.
            For Each Extra_Field_Name In {"Αγορές", "Πωλήσεις", "Κέρδος", "Ποσοστό Κέρδους"}
                ' ColumnByFieldName returns Nothing for a column that is already gone, for example
                ' after a repeat call. The check makes that name a no-op.
                Dim Extra_Col = View.Columns.ColumnByFieldName(Extra_Field_Name)
                If Extra_Col IsNot Nothing Then View.Columns.Remove(Extra_Col)
            Next
        End If
    End Sub
End Class
