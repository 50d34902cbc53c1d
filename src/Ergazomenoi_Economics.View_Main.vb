' Builds the read-only banded grid view GV_List and refreshes its data on request.
' Fr_Arxikopoihsh_View_Main clears the grid and creates thirteen columns in three bands: movement
' details, euro amounts with a running balance, and record audit info. If the database holds a
' saved layout for this form and view, that layout is restored. Otherwise default colours, scaled
' widths and footer summaries are applied. Because the method sets DataSource to Nothing, any
' bound data is dropped. BTN_Refresh_ItemClick then reloads the query and footer texts behind a
' wait form, which is closed on both the success and error paths.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils
Imports System.IO

Partial Public Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Rebuilds GV_List from scratch each time it runs. Any exception is reported in a message box
    ''' and swallowed, so the form stays open with whatever part of the view was built before the
    ''' failure.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            'Αρχικοποίηση Πίνακα - View

            Grid_List.DataSource = Nothing
            ' Clearing the collection before GV_List is added back further down keeps the view
            ' registered once, even when this method runs more than once.
            Grid_List.ViewCollection.Clear()


            With GV_List

                ' This name is the key passed to Load_Grid_Layout together with Me.Name, so
                ' renaming the view stops earlier saved layouts from being found.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear() 'BANDS

                ' These flags decide what RestoreLayoutFromStream brings back. The options set
                ' below come before the restore, so a saved layout can override them.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True ' Προαιρετικό: για να αποθηκεύσει την εμφάνιση των στηλών
                .OptionsLayout.StoreVisualOptions = True ' Προαιρετικό: για να αποθηκεύσει την ορατότητα των επιλογών
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True


                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True

                ' Sorting, filtering and grouping are switched off, so rows stay in the order the
                ' data source supplies.
                .OptionsCustomization.AllowSort = False

                .OptionsCustomization.AllowFilter = False

                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways

                ' With auto width off, the fixed widths set in the default branch are kept and the
                ' grid scrolls horizontally when they exceed its width.
                .OptionsView.ColumnAutoWidth = False


                ' Row auto height, together with the memo editor on the comments column, lets
                ' multi-line comments show in full.
                .OptionsView.RowAutoHeight = True

                ' Needed because several captions below contain vbNewLine and need two header
                ' lines.
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                ' The footer is where the Count and Sum summaries added in the default branch
                ' appear.
                .OptionsView.ShowFooter = True


                .OptionsView.ShowGroupPanel = False

                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

                .OptionsView.AllowCellMerge = False

                .OptionsView.EnableAppearanceEvenRow = True


                .OptionsMenu.ShowGroupSummaryEditorItem = False  ' Εμφάνιση εικονιδίου Επεξεργασία Αθροίστικων δεδομένων

                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False ' Εμφάνιση εικονιδίου Προσθήκης αθροίστικων δεδομένων
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False

                .OptionsMenu.EnableFooterMenu = False

                .OptionsMenu.ShowConditionalFormattingItem = False


                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And


                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused

                ' Editable False and ReadOnly True together keep cell values from being changed
                ' from the grid.
                .OptionsBehavior.Editable = False

                .OptionsBehavior.ReadOnly = True


                .OptionsSelection.MultiSelect = True
                ' Cell selection lets users mark a rectangular block of cells. With
                ' CopyColumnHeaders off, copying yields only the values.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect


                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update


                'Ορισμός Στηλών Banded Grid

                'Create Band Columns
                Dim Col_Band_1_1_Kwd As New BandedGridColumn With {.FieldName = "Κωδ.",
                                                                   .Visible = True
                                                                  }

                ' Each FieldName must match the data column name exactly, including spaces and
                ' accents, or the column stays empty.
                Dim Col_Band_1_2_Date As New BandedGridColumn With {.FieldName = "Ημερομηνία",
                                                                    .Visible = True
                                                                   }
                Col_Band_1_2_Date.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' Shows only the date part, with zero-padded day and month.
                Col_Band_1_2_Date.DisplayFormat.FormatString = "dd/MM/yyyy"


                Dim Col_Band_1_3_Type As New BandedGridColumn With {.FieldName = "Τύπος",
                                                                    .Visible = True
                                                                   }

                ' Uses the Col_Grid_Memo editor so long movement comments can wrap inside the
                ' cell.
                Dim Col_Band_1_4_CommentsX As New BandedGridColumn With {.FieldName = "Σχόλια Κίνησης",
                                                                         .Visible = True,
                                                                         .ColumnEdit = Col_Grid_Memo
                                                                        }

                Dim Col_Band_2_1_Xrewsh As New BandedGridColumn With {.FieldName = "Χρέωση",
                                                                      .Visible = True
                                                                     }
                Col_Band_2_1_Xrewsh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Formatting 1234.5 with "#,0.00 €" gives 1,234.50 € with a comma group separator.
                ' Under a culture such as Greek it gives 1.234,50 €, because the separators follow
                ' the current culture.
                Col_Band_2_1_Xrewsh.DisplayFormat.FormatString = "#,0.00 €"

                ' The caption splits the header over two lines, while FieldName keeps the
                ' single-line data column name.
                Dim Col_Band_2_2_PistwshB As New BandedGridColumn With {.FieldName = "Πίστωση (Από Bonus)",
                                                                        .Caption = "Πίστωση" & vbNewLine & "(Από Bonus)",
                                                                        .Visible = True
                                                                       }
                Col_Band_2_2_PistwshB.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Band_2_2_PistwshB.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_Band_2_3_PistwshM As New BandedGridColumn With {.FieldName = "Πίστωση (Από Μισθό)",
                                                                        .Caption = "Πίστωση" & vbNewLine & "(Από Μισθό)",
                                                                        .Visible = True
                                                                       }
                Col_Band_2_3_PistwshM.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Band_2_3_PistwshM.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_Band_2_4_PistwshS As New BandedGridColumn With {.FieldName = "Πίστωση (Σύνολο)",
                                                                        .Caption = "Πίστωση" & vbNewLine & "(Σύνολο)",
                                                                        .Visible = True
                                                                       }
                Col_Band_2_4_PistwshS.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Band_2_4_PistwshS.DisplayFormat.FormatString = "#,0.00 €"

                ' This column only displays the balance value each row carries. It gets no footer
                ' sum in the default branch.
                Dim Col_Band_2_5_ProodeftikoY As New BandedGridColumn With {.FieldName = "Προοδευτικό Υπόλοιπο",
                                                                            .Visible = True
                                                                           }
                Col_Band_2_5_ProodeftikoY.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Band_2_5_ProodeftikoY.DisplayFormat.FormatString = "#,0.00 €"


                Dim Col_Band_3_1_HmEgr As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης",
                                                                     .Visible = True
                                                                    }
                Col_Band_3_1_HmEgr.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' Unlike the movement date, entry timestamps also show the time down to seconds.
                Col_Band_3_1_HmEgr.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Dim Col_Band_3_2_UserEgr As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης",
                                                                       .Visible = True
                                                                      }
                Dim Col_Band_3_3_HmMetaV As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης",
                                                                       .Visible = True
                                                                      }
                Col_Band_3_3_HmMetaV.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_Band_3_3_HmMetaV.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Dim Col_Band_3_4_UserMetaV As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης",
                                                                         .Visible = True
                                                                        }

                'Create Bands
                Dim Band_1 As GridBand = New GridBand With {.Caption = "Στοιχεία Κίνησης",
                                                              .Name = "Στοιχεία Κίνησης",
                                                              .VisibleIndex = 0
                                                             }
                ' The band header icons come from the project resources.
                Band_1.ImageOptions.Image = My.Resources.grid_16x16

                Dim Band_2 As GridBand = New GridBand With {.Caption = "Στοιχείων Οικονομικών",
                                                           .Name = "Στοιχείων Οικονομικών",
                                                           .VisibleIndex = 1
                                                          }
                Band_2.ImageOptions.Image = My.Resources.currency_16x16

                Dim Band_3 As GridBand = New GridBand With {.Caption = "Στοιχεία Εγγραφής",
                                                          .Name = "Στοιχεία Εγγραφής",
                                                          .VisibleIndex = 2,
                                                          .Visible = True
                                                         }
                ' All three bands get an icon. Their VisibleIndex values 0, 1 and 2 fix the
                ' left-to-right order.
                Band_3.ImageOptions.Image = My.Resources.Record_Info_16x16


                'Add Cols To grid views

                Grid_List.ViewCollection.Add(GV_List)

                'Add Bands View Master
                GV_List.Bands.AddRange(New GridBand() {Band_1, Band_2, Band_3})

                'Add Cols Το Band 1 
                Band_1.Columns.Add(Col_Band_1_1_Kwd)
                ' Columns are added through the bands after the bands are attached to GV_List, so
                ' each column also joins the view's column collection.
                Band_1.Columns.Add(Col_Band_1_2_Date)
                Band_1.Columns.Add(Col_Band_1_3_Type)

                Band_1.Columns.Add(Col_Band_1_4_CommentsX)


                'Add Cols Το Band 2 
                Band_2.Columns.Add(Col_Band_2_1_Xrewsh)
                ' Band_2 holds all five amount columns. Four of them get Sum summaries later; the
                ' running balance column does not.
                Band_2.Columns.Add(Col_Band_2_2_PistwshB)
                Band_2.Columns.Add(Col_Band_2_3_PistwshM)
                Band_2.Columns.Add(Col_Band_2_4_PistwshS)
                Band_2.Columns.Add(Col_Band_2_5_ProodeftikoY)


                'Add Cols Το Band 3
                Band_3.Columns.Add(Col_Band_3_1_HmEgr)
                ' Band_3 holds two timestamp columns and two user columns.
                Band_3.Columns.Add(Col_Band_3_2_UserEgr)
                Band_3.Columns.Add(Col_Band_3_3_HmMetaV)
                Band_3.Columns.Add(Col_Band_3_4_UserMetaV)

                'Φόρτωσε ρυθμίσεις διάταξης πλέγματος από αρχείο ρυθμίσεων της βάσης,εφόσον αυτό υπάρχει
                Dim my_layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, GV_List.Name)

                ' A non-Nothing byte array means a layout was saved for this form and view. Only
                ' then are the default colours, widths and summaries skipped.
                If my_layout IsNot Nothing Then

                    'Εφόσον υπάρχει αποθηκευμένη κάποια διάταξη πλέγματος παρούσα
                    Dim ms As New MemoryStream(my_layout)
                    ' The restore runs after all bands and columns exist, so the saved settings
                    ' have columns to apply to.
                    GV_List.RestoreLayoutFromStream(ms) 'Επαναφορά διάταξης πλέγματος από αντίστοιχο αρχείο ρυθμίσεων

                Else

                    'Εφόσον ΔΕΝ υπάρχει αποθηκευμένη κάποια διάταξη πλέγματος παρούσα,τότε προχώρα κανονικά στον σχεδιασμό στηλών

                    'Αρχικοποίηση Χρωμάτων Header Bands
                    Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    ' These band colours also drive the column header colours, because the loop
                    ' below copies each band's colour to its columns.
                    Band_2.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_3.AppearanceHeader.BackColor = Color.PaleTurquoise

                    Dim Index_Band As Integer = 0

                    ' For each band, the header is centred and bolded. Each of its column headers
                    ' then takes the band's colour; for example, all four Band_1 columns get
                    ' Aquamarine.
                    For Index_Band = 0 To GV_List.Bands.Count - 1 Step 1

                        'Το κείμενο στο κέντρο του Band horisontaly
                        GV_List.Bands.Item(Index_Band).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        'Το κείμενο bold
                        GV_List.Bands.Item(Index_Band).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        Dim Index_Col As Integer = 0
                        ' This runs after the bands are filled, so the columns added above are
                        ' already in each band's Columns collection.
                        For Index_Col = 0 To GV_List.Bands.Item(Index_Band).Columns.Count - 1 Step 1

                            'Αλλαγή Χρώματος Header Columns Ανάλογα το χρώμα του Band
                            GV_List.Bands.Item(Index_Band).Columns(Index_Col).AppearanceHeader.BackColor = GV_List.Bands.Item(Index_Band).AppearanceHeader.BackColor
                            GV_List.Bands.Item(Index_Band).Columns(Index_Col).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        Next

                    Next

                    '##########################################

                    Col_Band_1_1_Kwd.Width = CInt(60 * MainForm.X_Ratio)
                    ' Widths are scaled by MainForm.X_Ratio and rounded by CInt. For example, with
                    ' a ratio of 1.25 this 80-pixel date column becomes 100 pixels.
                    Col_Band_1_2_Date.Width = CInt(80 * MainForm.X_Ratio)
                    Col_Band_1_3_Type.Width = CInt(130 * MainForm.X_Ratio)
                    Col_Band_1_4_CommentsX.Width = CInt(350 * MainForm.X_Ratio)


                    ' The code and the date are centred; type and comment text keep the default
                    ' alignment.
                    Col_Band_1_1_Kwd.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Band_1_2_Date.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    ' All five amount columns share the same scaled base width of 110.
                    Col_Band_2_1_Xrewsh.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Band_2_2_PistwshB.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Band_2_3_PistwshM.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Band_2_4_PistwshS.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Band_2_5_ProodeftikoY.Width = CInt(110 * MainForm.X_Ratio)


                    Col_Band_3_1_HmEgr.Width = CInt(120 * MainForm.X_Ratio)
                    Col_Band_3_2_UserEgr.Width = CInt(110 * MainForm.X_Ratio)
                    Col_Band_3_3_HmMetaV.Width = CInt(120 * MainForm.X_Ratio)
                    Col_Band_3_4_UserMetaV.Width = CInt(110 * MainForm.X_Ratio)


                    ' Only the two timestamp columns are centred; the user name columns keep the
                    ' default alignment.
                    Col_Band_3_1_HmEgr.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    Col_Band_3_3_HmMetaV.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    'Summaries
                    Col_Band_1_1_Kwd.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

                    ' The footer sums the column. A total of 1234.5 shows as "1,234.50 € " where
                    ' the current culture uses a comma group separator.
                    Col_Band_2_1_Xrewsh.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                    Col_Band_2_2_PistwshB.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση (Από Bonus)", "{0:0,#.00} € "))
                    Col_Band_2_3_PistwshM.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση (Από Μισθό)", "{0:0,#.00} € "))
                    ' No sum is added for the running balance column; adding one would show a
                    ' total of balances rather than a single balance.
                    Col_Band_2_4_PistwshS.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση (Σύνολο)", "{0:0,#.00} € "))

                End If


            End With

        Catch ex As Exception
            ' The message names the method and appends the full inner exception text when there is
            ' one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Reloads the grid data and then the footer texts, keeping a wait form on screen while they
    ''' run.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        Try

            ' The visibility check skips a second ShowWaitForm call when a wait form is already
            ' open.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            'Κλήση Φόρτωσης Query
            Fr_Load_SQL_Query()

            'Ενημέρωσε Κειμένου Footer
            Fr_Updates_Footer_Texts()

        Catch ex As Exception
            ' The wait form is closed before the message box so it does not cover the error. The
            ' check in Finally then finds it closed and does nothing.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' On the success path, this is where the wait form is closed once the reload and
            ' footer update finish.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub


End Class
