' Builds a read-only banded grid view of yearly renewal counts and financial totals, and reloads
' its data on demand behind a wait form. Setup rebuilds the view's bands and columns and registers
' the view with Grid_List. It then restores a layout saved for this form and view, or, if none
' exists, applies default colours, widths, alignment, an icon-set rule and footer summaries. On
' either path, the financial band is removed afterwards if the current user lacks the related
' permission. The refresh handler shows the wait form, runs the refresh query, clears the grid on
' failure and closes the wait form in every case.
Imports System.ComponentModel
Imports DevExpress
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The view's Name must be set before the layout lookup below, because Load_Grid_Layout is
    ''' keyed by the form name and the view name; clearing columns and bands first keeps a repeated
    ''' call from adding duplicates.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh_Yphresies_Ana_Etos()
        Try
            With GV_Yphresies_Ana_Etos
                .Name = "View_Yphresies_Ana_Etos"
                .ViewCaption = "Ανανεώσεις Συνδρομής"
                .Columns.Clear()
                .Bands.Clear()

                .Columns.Clear()
                .Bands.Clear()

                ' The default colours, widths, format rule and summaries are applied only when no
                ' saved layout is found, so these flags make a saved layout carry them; a layout
                ' saved without appearance or format rules would come back without them.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True


                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False

                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search

                .OptionsBehavior.EditorShowMode = Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' MultiSelect with CellSelect lets the user select blocks of cells, and because
                ' CopyColumnHeaders is False, copied text holds only cell values.
                .OptionsSelection.MultiSelect = True

                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' FieldName binds each column to the field of that name in the data source, so
                ' these strings must match the names the refresh query returns; the same strings
                ' are used later as keys in Columns("...") lookups.
                Dim Kwd = New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = False}
                Dim Etos = New BandedGridColumn With {.FieldName = "Έτος", .Visible = True}
                Dim Ananewseis = New BandedGridColumn With {.FieldName = "Ανανεώσεις", .Visible = True}
                ' Ananewseis gets a numeric format type but no format string, so it keeps default
                ' numeric formatting.
                Ananewseis.DisplayFormat.FormatType = Utils.FormatType.Numeric

                Dim Agores = New BandedGridColumn With {.FieldName = "Αγορές", .Visible = True}
                Dim Poliseis = New BandedGridColumn With {.FieldName = "Πωλήσεις", .Visible = True}
                Dim Kerdos = New BandedGridColumn With {.FieldName = "Κέρδος", .Visible = True}
                Dim Mesos_Oros_Kerdous = New BandedGridColumn With {.FieldName = "Μέσος Όρος Κέρδους", .Visible = True}

                ' The "#,0.00 €" pattern shows group separators, two decimals and a trailing euro
                ' sign, e.g. 1234.5 shows as 1,234.50 € with culture-dependent separators.
                Agores.DisplayFormat.FormatType = Utils.FormatType.Numeric
                Agores.DisplayFormat.FormatString = "#,0.00 €"
                Poliseis.DisplayFormat.FormatType = Utils.FormatType.Numeric
                Poliseis.DisplayFormat.FormatString = "#,0.00 €"
                Kerdos.DisplayFormat.FormatType = Utils.FormatType.Numeric
                Kerdos.DisplayFormat.FormatString = "#,0.00 €"
                Mesos_Oros_Kerdous.DisplayFormat.FormatType = Utils.FormatType.Numeric
                Mesos_Oros_Kerdous.DisplayFormat.FormatString = "#,0.00 €"


                ' VisibleIndex puts the service band to the left of the financial band; the
                ' permission check in Finally finds the financial band by its Name, so renaming it
                ' here without changing that lookup would leave the band visible.
                Dim Stoixeia_Yphresias_Arxikhs = New GridBand With {.Caption = "Στοιχεία Υπηρεσίας", .Name = "Στοιχεία Υπηρεσίας", .VisibleIndex = 1}
                Dim Stoixeia_Extra_Financial_Arxikhs = New GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}

                Stoixeia_Yphresias_Arxikhs.ImageOptions.Image = My.Resources.Record_Info_16x16
                Stoixeia_Extra_Financial_Arxikhs.ImageOptions.Image = My.Resources.currency_16x16


                Grid_List.ViewCollection.Add(GV_Yphresies_Ana_Etos)

                GV_Yphresies_Ana_Etos.Bands.AddRange({Stoixeia_Yphresias_Arxikhs, Stoixeia_Extra_Financial_Arxikhs})


                ' The bands were added to the view first, so these columns join the view's Columns
                ' collection, which the Columns("...") lookups in the default branch rely on.
                Stoixeia_Yphresias_Arxikhs.Columns.Add(Kwd)
                Stoixeia_Yphresias_Arxikhs.Columns.Add(Etos)
                Stoixeia_Yphresias_Arxikhs.Columns.Add(Ananewseis)


                Stoixeia_Extra_Financial_Arxikhs.Columns.Add(Agores)
                Stoixeia_Extra_Financial_Arxikhs.Columns.Add(Poliseis)
                Stoixeia_Extra_Financial_Arxikhs.Columns.Add(Kerdos)
                Stoixeia_Extra_Financial_Arxikhs.Columns.Add(Mesos_Oros_Kerdous)

                '**************************************************************
                '********* Mορφοποίηση Γραμμής Παρουσίασης Πεδίων *************
                '**************************************************************

                Dim Memory_Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, GV_Yphresies_Ana_Etos.Name)

                ' A restored layout brings its own widths, appearance, format rules and summaries,
                ' so none of the defaults in the Else branch run; changed defaults only show for a
                ' form and view with no saved layout.
                If Not Memory_Layout Is Nothing Then
                    Dim stream As New System.IO.MemoryStream(Memory_Layout)
                    GV_Yphresies_Ana_Etos.RestoreLayoutFromStream(stream)
                Else

                    Stoixeia_Yphresias_Arxikhs.AppearanceHeader.BackColor = Color.Aquamarine
                    Stoixeia_Extra_Financial_Arxikhs.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Each column header copies its band's back colour, so service columns get
                    ' Aquamarine and financial columns SkyBlue; this loop must come after the two
                    ' band colour assignments.
                    For i = 0 To GV_Yphresies_Ana_Etos.Bands.Count - 1
                        GV_Yphresies_Ana_Etos.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        GV_Yphresies_Ana_Etos.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j = 0 To GV_Yphresies_Ana_Etos.Bands(i).Columns.Count - 1
                            GV_Yphresies_Ana_Etos.Bands(i).Columns(j).AppearanceHeader.BackColor = GV_Yphresies_Ana_Etos.Bands(i).AppearanceHeader.BackColor
                            GV_Yphresies_Ana_Etos.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next
                    ' The icon-set rule compares the average-profit value against the thresholds
                    ' 75, 50, 25 and 0 with GreaterOrEqual, and the highest threshold met picks
                    ' the icon, e.g. 60 gets Arrows4_2, 10 gets Arrows4_4, and a negative value
                    ' meets no threshold.
                    Dim iconSetIcon3 As FormatConditionIconSetIcon = New FormatConditionIconSetIcon With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    iconSetIcon3.PredefinedName = "Arrows4_1.png"
                    Dim iconSetIcon4 As FormatConditionIconSetIcon = New FormatConditionIconSetIcon With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    iconSetIcon4.PredefinedName = "Arrows4_2.png"
                    Dim iconSetIcon5 As FormatConditionIconSetIcon = New FormatConditionIconSetIcon With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    iconSetIcon5.PredefinedName = "Arrows4_3.png"

                    Dim iconSetIcon6 As FormatConditionIconSetIcon = New FormatConditionIconSetIcon With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    iconSetIcon6.PredefinedName = "Arrows4_4.png"

                    Dim formatConditionRuleIconSet As FormatConditionRuleIconSet = New FormatConditionRuleIconSet With {.IconSet = New FormatConditionIconSet()}
                    formatConditionRuleIconSet.AllowAnimation = Utils.DefaultBoolean.True

                    With formatConditionRuleIconSet.IconSet
                        ' ValueType Number makes the thresholds plain cell values rather than
                        ' percentages of the column's range.
                        .ValueType = FormatConditionValueType.Number
                        .Icons.AddRange(New FormatConditionIconSetIcon() {iconSetIcon3, iconSetIcon4, iconSetIcon5, iconSetIcon6})
                    End With

                    .FormatRules.Add(New GridFormatRule With {.Column = GV_Yphresies_Ana_Etos.Columns("Μέσος Όρος Κέρδους"), .Rule = formatConditionRuleIconSet})

                    GV_Yphresies_Ana_Etos.Columns("Κωδ.").Width = 120
                    GV_Yphresies_Ana_Etos.Columns("Έτος").Width = 120
                    GV_Yphresies_Ana_Etos.Columns("Ανανεώσεις").Width = 120

                    GV_Yphresies_Ana_Etos.Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_Yphresies_Ana_Etos.Columns("Έτος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    GV_Yphresies_Ana_Etos.Columns("Αγορές").Width = 180
                    GV_Yphresies_Ana_Etos.Columns("Πωλήσεις").Width = 180
                    GV_Yphresies_Ana_Etos.Columns("Κέρδος").Width = 180
                    GV_Yphresies_Ana_Etos.Columns("Μέσος Όρος Κέρδους").Width = 180

                    ' The year footer counts rows and shows e.g. "# 5 # ". The renewal, purchase,
                    ' sales and profit footers add up their columns, e.g. purchases of 100 and
                    ' 250.5 show "350.50 € ".
                    GV_Yphresies_Ana_Etos.Columns("Έτος").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Έτος", "# {0} # "))

                    GV_Yphresies_Ana_Etos.Columns("Ανανεώσεις").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ανανεώσεις", "# {0} # "))
                    GV_Yphresies_Ana_Etos.Columns("Αγορές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αγορές", "{0:0,#.00} € "))
                    GV_Yphresies_Ana_Etos.Columns("Πωλήσεις").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πωλήσεις", "{0:0,#.00} € "))
                    GV_Yphresies_Ana_Etos.Columns("Κέρδος").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κέρδος", "{0:0,#.00} € "))
                    ' A Custom summary gets its value only from a CustomSummaryCalculate handler
                    ' on the view, so this footer relies on such a handler to show anything.
                    GV_Yphresies_Ana_Etos.Columns("Μέσος Όρος Κέρδους").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Μέσος Όρος Κέρδους", "{0:0,#.00} € "))

                End If

            End With

        Catch ex As Exception
            ' After this message the Finally block still applies the permission check, so a failed
            ' setup still hides the financial band from users without access.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Yphresies_Ana_Etos)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs after the layout restore, so a saved layout that includes the
            ' financial band cannot show it to a user without the permission. It runs in
            ' Finally, so an exception earlier in the method does not skip it.
            If Not Mod_SQL_Functions.Check_User_Access(My.Forms.MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Προβολή Extra Οικονομικών Στοιχείων") Then
                ' An exception before the bands were added, or a layout without this band, leaves
                ' it absent from the view, and the Nothing check then skips the removal.
                Dim Extra_Band = GV_Yphresies_Ana_Etos.Bands("Στοιχεία Οικονομικά")
                If Extra_Band IsNot Nothing Then GV_Yphresies_Ana_Etos.Bands.Remove(Extra_Band)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The wait form is opened only when none is showing, so a refresh never tries to open a second
    ''' one.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If

            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Any exception from Fr_Run_Refresh_Query lands in the Catch below, which handles it
            ' for this handler.
            Fr_Run_Refresh_Query()

        Catch ex As Exception
            ' On failure the wait form is closed before the message box so the box is not covered,
            ' and the data source is cleared so stale rows are not left on screen.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This close covers the success path; after a failure the Catch has already closed the
            ' form, and the visibility check turns this call into a no-op.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

End Class
