' Sets up the View_Akoustika banded grid on the B2B_Incomming form, which shows read-only headset
' characteristics. Each call clears the view, then sets its layout-storage, display, menu, find,
' selection and clipboard options. It builds two bands holding thirteen columns keyed by Greek
' field names and registers the view with Grid_List. If Load_Grid_Layout returns a layout saved
' under the form name and view name, that layout is restored. Otherwise default header colours,
' widths and alignment are applied, with widths scaled by MainForm.X_Ratio. Any exception closes a
' visible wait form and is reported in a message box.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data.Filtering

Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the view from scratch on every call, so calling it again replaces the columns rather
    ''' than adding copies.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Akoustika()
        Try
            With View_Akoustika
                ' This name is the second key passed to Load_Grid_Layout below, so renaming the
                ' view means any layout saved under the old name is no longer found.
                .Name = "View_Akoustika"
                .ViewCaption = "Χαρακτηριστικά Ακουστικού"


                ' Clearing columns and bands first removes anything left from designer setup or an
                ' earlier call before the thirteen columns are recreated.
                .Columns.Clear()
                .Bands.Clear()


                'POST GIA TH NEA EKDOSH TOY DevExpress 8a grafw sto sql tin kataxwrish tooloy
                .OptionsLayout.StoreAllOptions = True
                ' These flags control what RestoreLayoutFromStream applies from a saved layout,
                ' including appearance and format rules, so a restored layout keeps its own
                ' colours and widths.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True 'kanei store kai tipo grammatoseiras kai xrwmata
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True

                ' Users may sort and reorder columns, but filtering and grouping are disabled, so
                ' the group footer mode set below has no visible effect.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = False

                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False


                .OptionsView.EnableAppearanceEvenRow = True


                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                'kanei apenergopoihsh gia tin emfanisi twn koumpiwn stin lista apotelesmatwn tou panel anazitisis
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = FindPanelParserKind.And


                'grammi gia na meinei o kersoras sta grid pinaka otan sbinei to dobule click

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused

                ' The grid is view-only, and cell-mode multiselect lets users drag across
                ' rectangular cell ranges to copy them.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True 'epitrepei polaples epiloges grammwn
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' Copied cells go to the clipboard without the header row.
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update


                ' Each FieldName must match a column name in the bound data exactly, including
                ' Greek text, spaces and punctuation. The width and alignment lookups below use
                ' the same strings, so a rename must be made in both places.
                Dim Col_Κωδ As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim Col_Kodikos_Paramanias As New BandedGridColumn With {.FieldName = "Κωδ. Παραγγελίας", .Visible = True}
                Dim Col_Kodikos_Eggrafis As New BandedGridColumn With {.FieldName = "Κωδ. Εγγραφής", .Visible = True}
                Dim Col_Styl As New BandedGridColumn With {.FieldName = "Στυλ", .Visible = True}
                ' The code columns are created but hidden, so their values stay bound while the
                ' descriptive text columns are shown.
                Dim Col_Kodikos_Ylikou As New BandedGridColumn With {.FieldName = "Κωδ. Υλικού", .Visible = False}
                Dim Col_Ylikou_Apo_Paraggelia As New BandedGridColumn With {.FieldName = "Υλικό (Από Παραγγελία)", .Visible = True}
                Dim Col_Ylikou_Apo_Rythmisis As New BandedGridColumn With {.FieldName = "Υλικό (Από Ρυθμίσεις)", .Visible = False}
                Dim Col_Kodikos_Xromatos As New BandedGridColumn With {.FieldName = "Κωδ. Χρώματος", .Visible = False}
                Dim Col_Xromatos_Apo_Paraggelia As New BandedGridColumn With {.FieldName = "Χρώμα (Από Παραγγελία)", .Visible = True}
                Dim Col_Xromatos_Apo_Rythmisis As New BandedGridColumn With {.FieldName = "Χρώμα (Από Ρυθμίσεις)", .Visible = False}
                Dim Col_Kodikos_Vent As New BandedGridColumn With {.FieldName = "Κωδ. Vent", .Visible = False}
                Dim Col_Vent_Apo_Paraggelia As New BandedGridColumn With {.FieldName = "Vent (Από Παραγγελία)", .Visible = True}
                Dim Col_Vent_Apo_Rythmisis As New BandedGridColumn With {.FieldName = "Vent (Από Ρυθμίσεις)", .Visible = False}

                ' The first band is hidden, so its three identifier columns are not displayed even
                ' though each one is marked Visible.
                Dim VBand1 As New GridBand With {.Caption = "Βασικά Στοιχεία Πίνακα", .Name = "Βασικά Στοιχεία Πίνακα", .Visible = False, .VisibleIndex = 0}
                Dim VBand2 As New GridBand With {.Caption = "Χαρακτηριστικά", .Name = "Χαρακτηριστικά", .VisibleIndex = 1}

                ' Band header icons come from the project resources.
                VBand1.ImageOptions.Image = My.Resources.grid_16x16
                VBand2.ImageOptions.Image = My.Resources.tag_16x16

                ' Registers this view with the grid control so it can be assigned as the grid's
                ' main or detail view.
                Grid_List.ViewCollection.Add(View_Akoustika)

                ' Bands are added before columns are attached to them, and each column belongs to
                ' the band it is added to.
                .Bands.AddRange(New GridBand() {VBand1, VBand2})

                VBand1.Columns.Add(Col_Κωδ)
                VBand1.Columns.Add(Col_Kodikos_Paramanias)
                VBand1.Columns.Add(Col_Kodikos_Eggrafis)

                VBand2.Columns.Add(Col_Styl)
                VBand2.Columns.Add(Col_Kodikos_Ylikou)
                VBand2.Columns.Add(Col_Ylikou_Apo_Paraggelia)
                VBand2.Columns.Add(Col_Ylikou_Apo_Rythmisis)
                VBand2.Columns.Add(Col_Kodikos_Xromatos)
                VBand2.Columns.Add(Col_Xromatos_Apo_Paraggelia)
                VBand2.Columns.Add(Col_Xromatos_Apo_Rythmisis)
                VBand2.Columns.Add(Col_Kodikos_Vent)
                VBand2.Columns.Add(Col_Vent_Apo_Paraggelia)
                VBand2.Columns.Add(Col_Vent_Apo_Rythmisis)

                'KANW SET STO GRID LAYOUT KAI ELEGXW AN YPARXEI IDI APOTHIKEYMENO LAYOUT
                Dim Byte_Grid_Layout As Byte() = Load_Grid_Layout(Me.Name, .Name)
                If Byte_Grid_Layout IsNot Nothing Then
                    ' Restoring overrides the options and appearance set above according to the
                    ' OptionsLayout flags.
                    Dim Layoutstream As New System.IO.MemoryStream(Byte_Grid_Layout)
                    .RestoreLayoutFromStream(Layoutstream)
                Else
                    ' Band colours are set before the loop because the loop copies each band's
                    ' header colour onto its columns' headers.
                    VBand1.AppearanceHeader.BackColor = Color.Aquamarine
                    VBand2.AppearanceHeader.BackColor = Color.SkyBlue

                    ' For example, VBand2 is SkyBlue, so all ten of its column headers become
                    ' SkyBlue, while VBand1's three column headers become Aquamarine.
                    For k As Integer = 0 To .Bands.Count - 1
                        .Bands(k).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(k).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For i As Integer = 0 To .Bands(k).Columns.Count - 1
                            .Bands(k).Columns(i).AppearanceHeader.BackColor = .Bands(k).AppearanceHeader.BackColor
                            .Bands(k).Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        Next

                    Next

                    ' Base widths are multiplied by MainForm.X_Ratio so columns scale with the
                    ' screen; with a ratio of 1.25, 80 becomes 100 and 150 becomes 187.5, which is
                    ' converted to a whole-number width.
                    .Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Παραγγελίας").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Εγγραφής").Width = 80 * MainForm.X_Ratio

                    .Columns("Στυλ").Width = 150 * MainForm.X_Ratio
                    ' Code columns get 60 and text columns get 150, so the text columns reserve
                    ' more room if the hidden code columns are shown.
                    .Columns("Κωδ. Υλικού").Width = 60 * MainForm.X_Ratio
                    .Columns("Υλικό (Από Παραγγελία)").Width = 150 * MainForm.X_Ratio
                    .Columns("Υλικό (Από Ρυθμίσεις)").Width = 150 * MainForm.X_Ratio
                    .Columns("Κωδ. Χρώματος").Width = 60 * MainForm.X_Ratio
                    .Columns("Χρώμα (Από Παραγγελία)").Width = 150 * MainForm.X_Ratio
                    .Columns("Χρώμα (Από Ρυθμίσεις)").Width = 150 * MainForm.X_Ratio
                    .Columns("Κωδ. Vent").Width = 60 * MainForm.X_Ratio
                    .Columns("Vent (Από Παραγγελία)").Width = 150 * MainForm.X_Ratio
                    .Columns("Vent (Από Ρυθμίσεις)").Width = 150 * MainForm.X_Ratio


                    ' Cell text is centred only in the ten characteristic columns; the three
                    ' identifier columns keep their default alignment.
                    .Columns("Στυλ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Υλικού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Υλικό (Από Παραγγελία)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Υλικό (Από Ρυθμίσεις)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Χρώματος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Χρώμα (Από Παραγγελία)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Χρώμα (Από Ρυθμίσεις)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Vent").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Vent (Από Παραγγελία)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Vent (Από Ρυθμίσεις)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                End If

            End With
        Catch ex As Exception
            ' The wait form is closed first so that it cannot cover the error message box.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The message names this method and appends the inner exception's details when one
            ' exists.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Akoustika)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
