' Builds the main banded grid view for the subscriptions list: it resets the grid, creates three
' bands and their columns, and then either restores a layout saved under this form's name and the
' view's name or applies default colours, widths, alignments and summaries. A permission check
' runs last, so a user without the extra-financial right loses the renewal-price forecast column
' and its group summaries even when a saved layout still holds them. The routine must run before
' data is bound, because the columns are created here, each with its FieldName set to the caption
' text that the data source must supply.
Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Detaching the data source and clearing the view collection lets this routine run
            ' again without piling up views or keeping columns bound to a stale source.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List
                ' This name is the key the saved layout is loaded by, together with the form's
                ' name, so renaming it orphans layouts already stored for users.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These flags decide what a saved layout stream carries, and so what the restore
                ' call further down brings back: appearance, data settings such as summaries, and
                ' format rules.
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
                ' Column filtering is turned off and the find panel below is disabled too, so
                ' sorting and grouping are the only ways to reorganise rows.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True


                ' Buttons of in-cell editors are always drawn, so the action button editor on the
                ' first column is visible without focusing the cell.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, where the column-bound group summaries appear, are drawn only
                ' under expanded groups.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search


                ' Editable with ReadOnly lets editors open on mouse down, so the action button can
                ' be pressed, while cell values cannot be changed.
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = True

                ' Cell selection with multi-select lets users copy a rectangular block of cells;
                ' headers are left out of the copied text.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each column's FieldName is also its caption and the key used later by
                ' Columns("…") lookups and summaries, so the three must match the source's field
                ' names exactly.
                Dim Col_Gr_Arithmos_Legal_Document_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True, .ColumnEdit = Grid_Actions_ButtonEdit}
                Dim Col_Gr_Arithmos_Xrewsheos_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Πελάτη", .Visible = True}
                Dim Col_Gr_Eponimia_Xrewsheos_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Πελάτης", .Visible = True}
                Dim Col_Gr_Kwdikos_Ypoloipou_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Υπηρεσίας", .Visible = True}
                Dim Col_Gr_Timh_Xrewsheos_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Υπηρεσίας", .Visible = True}
                ' The comments column uses its own text editor; with RowAutoHeight on, rows grow
                ' to show long comments.
                Dim Col_Gr_Neo_Upoloipo_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σχόλια", .Visible = True, .ColumnEdit = Col_Grid_Text_Sxolia_Syndromhs}
                Dim Col_Gr_Tropos_Podosis_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιοδικότητα Ανανέωσης", .Visible = True}
                Dim Col_Gr_Prolhpth_Hmeromhnia_Xrewshs_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Πώλησης", .Visible = True}
                Dim Col_Gr_Anagnorismenos_Carige_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Πρόβλεψη Ποσότητας Ανανέωσης", .Visible = True}
                Dim Col_Gr_Anagnorismenos_Arithmos_Kartas_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Πρόβλεψη Τιμής Ανανέωσης", .Visible = True}
                With Col_Gr_Prolhpth_Hmeromhnia_Xrewshs_Band_Syndromes_List
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' Prices show with thousands grouping, two decimals and a euro sign, for
                    ' example 1234.5 shows as 1,234.50 € under a culture that uses comma and dot
                    ' that way.
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With
                With Col_Gr_Anagnorismenos_Arithmos_Kartas_Band_Syndromes_List
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Gr_Last_Day_Xrewshs_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σύνολο Ανανεώσεων", .Visible = True}
                Dim Col_Gr_Prolhpth_Hmeromhnia_Xrewshs_Synrom_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Επόμενης Ανανέωσης", .Visible = True}

                With Col_Gr_Last_Day_Xrewshs_Band_Syndromes_List
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                End With
                With Col_Gr_Prolhpth_Hmeromhnia_Xrewshs_Synrom_Band_Syndromes_List
                    ' The next-renewal date is shown as day/month/year without time, while the
                    ' audit dates below keep hours, minutes and seconds.
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy"
                End With

                Dim Col_Gr_Hmn_Eisagwgwn_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Gr_User_Eisagwgwn_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Gr_Hmn_Epanenergeiwn_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Gr_User_Epanenergeiwn_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                With Col_Gr_Hmn_Eisagwgwn_Band_Syndromes_List
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With

                With Col_Gr_Hmn_Epanenergeiwn_Band_Syndromes_List
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With

                ' Band order is set by VisibleIndex; the record-information band starts hidden and
                ' can be shown through customization.
                Dim Bnd_Table_Actions_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Συνδρομής", .Name = "Στοιχεία Συνδρομής", .VisibleIndex = 1}
                Dim Bnd_Table_Info_Extra_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Ανανεώσεις Συνδρομής", .Name = "Ανανεώσεις Συνδρομής", .VisibleIndex = 2}
                Dim Bnd_Table_Info_Grammh_Band_Syndromes_List As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 4, .Visible = False}
                Bnd_Table_Actions_Band_Syndromes_List.ImageOptions.Image = My.Resources.Resources.boproduct_16x16
                Bnd_Table_Info_Extra_Band_Syndromes_List.ImageOptions.Image = My.Resources.Resources.boproduct_16x16
                Bnd_Table_Info_Grammh_Band_Syndromes_List.ImageOptions.Image = My.Resources.Resources.Record_Info_16x16
                ' The view is put back into the grid's collection, after it was cleared at the
                ' top, before bands and columns are attached.
                Grid_List.ViewCollection.Add(GV_List)
                ' Bands are added to the view first, and each column then joins the view through
                ' its band, which is how the ten first columns end up under the
                ' subscription-details band.
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Bnd_Table_Actions_Band_Syndromes_List, Bnd_Table_Info_Extra_Band_Syndromes_List, Bnd_Table_Info_Grammh_Band_Syndromes_List})
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Arithmos_Legal_Document_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Arithmos_Xrewsheos_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Eponimia_Xrewsheos_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Kwdikos_Ypoloipou_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Timh_Xrewsheos_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Neo_Upoloipo_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Tropos_Podosis_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Prolhpth_Hmeromhnia_Xrewshs_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Anagnorismenos_Carige_Band_Syndromes_List)
                Bnd_Table_Actions_Band_Syndromes_List.Columns.Add(Col_Gr_Anagnorismenos_Arithmos_Kartas_Band_Syndromes_List)
                Bnd_Table_Info_Extra_Band_Syndromes_List.Columns.Add(Col_Gr_Last_Day_Xrewshs_Band_Syndromes_List)
                Bnd_Table_Info_Extra_Band_Syndromes_List.Columns.Add(Col_Gr_Prolhpth_Hmeromhnia_Xrewshs_Synrom_Band_Syndromes_List)
                Bnd_Table_Info_Grammh_Band_Syndromes_List.Columns.Add(Col_Gr_Hmn_Eisagwgwn_Band_Syndromes_List)
                Bnd_Table_Info_Grammh_Band_Syndromes_List.Columns.Add(Col_Gr_User_Eisagwgwn_Band_Syndromes_List)
                Bnd_Table_Info_Grammh_Band_Syndromes_List.Columns.Add(Col_Gr_Hmn_Epanenergeiwn_Band_Syndromes_List)
                Bnd_Table_Info_Grammh_Band_Syndromes_List.Columns.Add(Col_Gr_User_Epanenergeiwn_Band_Syndromes_List)

                ' A saved layout, stored as bytes, replaces every default set in the Else branch;
                ' when none exists the defaults below are applied instead.
                Dim Grid_Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                Dim MyMemoryStream As IO.MemoryStream
                If Not Grid_Layout Is Nothing Then
                    MyMemoryStream = New IO.MemoryStream(Grid_Layout)
                    .RestoreLayoutFromStream(MyMemoryStream)
                Else
                    ' Band colours must be set before the loop below, which copies each band's
                    ' colour onto its columns' headers, e.g. every column in the first band gets
                    ' an Aquamarine header.
                    Bnd_Table_Actions_Band_Syndromes_List.AppearanceHeader.BackColor = Color.Aquamarine
                    Bnd_Table_Info_Extra_Band_Syndromes_List.AppearanceHeader.BackColor = Color.Bisque
                    Bnd_Table_Info_Grammh_Band_Syndromes_List.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Loops over every band to centre and bold its header, then centres each of
                    ' its column headers.
                    For i = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For j = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns.Item(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns.Item(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                        Next

                    Next

                    ' Base widths are scaled by MainForm.X_Ratio; with a ratio of 1.5 the 250-wide
                    ' customer, description and comments columns become 375 wide.
                    .Columns("Κωδ.").Width = 90 * MainForm.X_Ratio
                    .Columns("Κωδ. Πελάτη").Width = 60 * MainForm.X_Ratio
                    .Columns("Πελάτης").Width = 250 * MainForm.X_Ratio
                    .Columns("Κωδ. Υπηρεσίας").Width = 70 * MainForm.X_Ratio
                    .Columns("Περιγραφή Υπηρεσίας").Width = 250 * MainForm.X_Ratio
                    .Columns("Σχόλια").Width = 250 * MainForm.X_Ratio
                    .Columns("Περιοδικότητα Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Τιμή Πώλησης").Width = 65 * MainForm.X_Ratio
                    .Columns("Πρόβλεψη Ποσότητας Ανανέωσης").Width = 80 * MainForm.X_Ratio
                    .Columns("Πρόβλεψη Τιμής Ανανέωσης").Width = 110 * MainForm.X_Ratio

                    .Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Περιοδικότητα Ανανέωσης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Πρόβλεψη Ποσότητας Ανανέωσης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Σύνολο Ανανεώσεων").Width = 90 * MainForm.X_Ratio
                    .Columns("Ημ. Επόμενης Ανανέωσης").Width = 90 * MainForm.X_Ratio

                    .Columns("Σύνολο Ανανεώσεων").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Επόμενης Ανανέωσης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Footer summaries: a row count under the code column, shown for example as "#
                    ' 12 # ", and sums under the renewal-price forecast and renewals-total
                    ' columns.
                    .Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    .Columns("Πρόβλεψη Τιμής Ανανέωσης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πρόβλεψη Τιμής Ανανέωσης", "{0:0,#.00} € "))
                    .Columns("Σύνολο Ανανεώσεων").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ανανεώσεων", "# {0} # "))
                    ' Group summaries are cleared before being added, so running this branch again
                    ' does not duplicate them.
                    .GroupSummary.Clear()
                    ' Passing a column ties each group summary to that column, so it shows in the
                    ' group footer under that column rather than in the group row.
                    GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                    GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πρόβλεψη Τιμής Ανανέωσης", .Columns("Πρόβλεψη Τιμής Ανανέωσης"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ανανεώσεων", .Columns("Σύνολο Ανανεώσεων"), "# {0} # "))

                    ' These two items have no column, so they show as text on each group row, for
                    ' example " [Σύνολο Συνδρομών = 5 ] " for a group of five rows.
                    Dim Grid_Band_Level_One_Col_Sum_Count1 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Κωδ.", .DisplayFormat = " [Σύνολο Συνδρομών = {0} ] ", .SummaryType = DevExpress.Data.SummaryItemType.Count}
                    Dim Grid_Band_Level_One_Col_Sum_Sum_Pros_Timh_Synrom As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Πρόβλεψη Τιμής Ανανέωσης", .DisplayFormat = " [Πρόβλεψη Τιμής Ανανέωσης = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    GV_List.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {Grid_Band_Level_One_Col_Sum_Count1, Grid_Band_Level_One_Col_Sum_Sum_Pros_Timh_Synrom})

                End If

                ' Runs after either branch, so a restored layout cannot bring back data the user
                ' is not allowed to see.
                If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προβολή Extra Οικονομικών Στοιχείων") = False Then
                    ' Removing the column also drops its footer summary, but group summaries live
                    ' on the view and are handled below.
                    .Columns.Remove(Col_Gr_Anagnorismenos_Arithmos_Kartas_Band_Syndromes_List)
                    ' Walks backwards so that RemoveAt does not shift the entries still to be
                    ' checked; this removes both the column-bound and the group-row sum on that
                    ' field.
                    For k As Integer = .GroupSummary.Count - 1 To 0 Step -1
                        If .GroupSummary(k).FieldName = "Πρόβλεψη Τιμής Ανανέωσης" Then .GroupSummary.RemoveAt(k)
                    Next
                End If

            End With
        Catch ex As Exception
            ' Any failure while building the view is shown to the user with the routine's name,
            ' the message and any inner exception, and then the routine returns without
            ' rethrowing.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
