' Rebuilds the grid's banded view for a read-only list of sale lines, with customer, document,
' item, serial-number and sale columns in five bands, each column bound to a data field by its
' Greek field name. The view is cleared and re-created from scratch, so the method can run again
' whenever the layout must be reset. Once the bands and columns are attached, it either restores a
' saved layout keyed by the view name and the current RDG_Katastash value, or applies default
' header colours, widths, alignment and footer summaries. Any exception is caught: the wait form
' is closed and the error is shown in a message box.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Needs Grid_List, GV_List, RDG_Katastash, TextEdit_Enhlikas and SplashScreenManager1 to exist
    ''' on the form. RDG_Katastash.EditValue must not be Nothing, because the layout key calls
    ''' ToString on it. A failure at that point lands in the Catch block after the columns are
    ''' already built, so the grid shows with no saved or default layout.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main_RDG_3()

        Try

            ' The binding is dropped before the view is torn down, so the grid never shows old
            ' data against half-built columns. Clearing ViewCollection also detaches GV_List,
            ' which is why it is added back further down.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            'GV_List
            With GV_List
                ' This name is the first part of the saved-layout key. Changing it means layouts
                ' saved under the old name are never found again.
                .Name = "View_Main"
                ' Columns and bands are cleared so that repeated calls do not stack duplicate
                ' columns or bands.
                .Columns.Clear()
                .Bands.Clear()

                ' Setup View Layout
                .OptionsLayout.StoreAllOptions = True
                ' Appearance, visual options, data settings and format rules are all stored in the
                ' layout. A restored layout then brings back colours, widths and footer summaries,
                ' not only column positions, which matters because the restore branch skips all
                ' the defaults.
                .OptionsLayout.Columns.StoreAppearance = True

                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True

                ' Users may reorder and sort columns but cannot filter or group. The group panel
                ' is hidden to match.
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True

                ' Allow Filter
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                ' Column widths are fixed rather than fitted to the grid width, so the scaled
                ' widths set below are honoured and a horizontal scrollbar appears when needed.
                ' Rows and headers grow in height to fit wrapped text.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                ' The footer must be visible for the Count and Sum summaries added in the default
                ' branch to show.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False

                ' The footer and summary context menus are turned off, so users cannot add or
                ' change the summaries themselves.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsView.EnableAppearanceEvenRow = True
                ' The find panel is disabled entirely. The Search behaviour and Mixed parser only
                ' take effect if it is switched on again.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
                ' The grid is display-only. Editable False and ReadOnly True together stop in-cell
                ' edits, whatever the editor show mode.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                ' Multi-select in cell mode lets a user select rectangular blocks of cells. Copies
                ' of those blocks leave out the column headers.
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each FieldName must match a column name in the data source exactly, including
                ' Greek letters, dots, spaces and brackets; otherwise the column stays empty. The
                ' same strings are used in the width and summary lookups below, so a rename has to
                ' be made in every place. A missed lookup returns Nothing and ends in the Catch
                ' block.
                Dim Col_Code As New BandedGridColumn
                With Col_Code
                    .FieldName = "Κωδ."
                    ' Hidden columns still hold their data. They also get default widths below, so
                    ' they have a sensible size if shown again.
                    .Visible = False
                End With

                Dim Col_AFM As New BandedGridColumn
                With Col_AFM
                    .FieldName = "Α.Φ.Μ"
                    .Visible = False
                End With

                Dim Col_Name As New BandedGridColumn
                With Col_Name
                    .FieldName = "Επωνυμία"
                    .Visible = True
                End With

                Dim Col_AMKA As New BandedGridColumn
                With Col_AMKA
                    .FieldName = "ΑΜΚΑ"
                    .Visible = True
                End With

                'Band2
                Dim Col_Code_Doc As New BandedGridColumn
                With Col_Code_Doc
                    .FieldName = "Κωδ. Παραστατικού"
                    .Visible = False
                End With

                Dim Col_MK_Doc As New BandedGridColumn
                With Col_MK_Doc
                    .FieldName = "ΜΚ Παραστατικού"
                    .Visible = False
                End With

                Dim Col_Descr_Doc As New BandedGridColumn
                With Col_Descr_Doc
                    .FieldName = "Περιγραφή Παραστατικού"
                    .Visible = True
                End With

                Dim Col_Series As New BandedGridColumn
                With Col_Series
                    .FieldName = "Σειρά"
                    .Visible = True
                End With

                Dim Col_Number As New BandedGridColumn
                With Col_Number
                    .FieldName = "Αριθμός"
                    .Visible = True
                End With

                Dim Col_Date_Create As New BandedGridColumn
                With Col_Date_Create
                    .FieldName = "Ημερομηνία"
                    .Visible = True
                    ' Dates display as two-digit day and month and a four-digit year separated by
                    ' slashes. Any time part is dropped from the display only.
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy"
                End With

                Dim Col_Code_Katastimatiou As New BandedGridColumn
                With Col_Code_Katastimatiou
                    .FieldName = "Κωδ. Καταστήματος Πώλησης"
                    .Visible = False
                End With

                Dim Col_Name_Katastimatiou As New BandedGridColumn
                With Col_Name_Katastimatiou
                    .FieldName = "Κατάστημα Πώλησης"
                    .Visible = True
                End With

                Dim Col_Code_Apothikis As New BandedGridColumn
                With Col_Code_Apothikis
                    .FieldName = "Κωδ. Αποθήκης Εξαγωγής"
                    .Visible = False
                End With

                Dim Col_Name_Apothiki As New BandedGridColumn
                With Col_Name_Apothiki
                    .FieldName = "Αποθήκη Εξαγωγής"
                    .Visible = True
                End With

                Dim Col_MK_Kinishs As New BandedGridColumn
                With Col_MK_Kinishs
                    .FieldName = "ΜΚ Κίνησης Είδους"
                    .Visible = False
                End With

                'Band3
                Dim Col_Item_Code As New BandedGridColumn
                With Col_Item_Code
                    .FieldName = "Κωδικός Είδους"
                    .Visible = True
                End With

                Dim Col_Item_Descr As New BandedGridColumn
                With Col_Item_Descr
                    .FieldName = "Περιγραφή Είδους"
                    .Visible = True
                End With

                Dim Col_Item_Code_Ergostasiou As New BandedGridColumn
                With Col_Item_Code_Ergostasiou
                    .FieldName = "Κωδικός Εργοστασίου"
                    .Visible = False
                End With

                Dim Col_Item_Code_EKAPTY As New BandedGridColumn
                With Col_Item_Code_EKAPTY
                    .FieldName = "Κωδικός ΕΚΑΠΤΥ"
                    .Visible = False
                End With

                Dim Col_BarCode As New BandedGridColumn
                With Col_BarCode
                    .FieldName = "Barcode"
                    .Visible = False
                End With

                Dim Col_GTIN As New BandedGridColumn
                With Col_GTIN
                    .FieldName = "GTIN"
                    .Visible = False
                End With


                Dim Col_Group_EShop As New BandedGridColumn
                With Col_Group_EShop
                    .FieldName = "Υποομάδα"
                    .Visible = True
                End With

                Dim Col_Code_Syskey_Item As New BandedGridColumn
                With Col_Code_Syskey_Item
                    .FieldName = "Κωδ. Συσκευασίας Είδους"
                    .Visible = False
                End With

                Dim Col_Code_Fpa As New BandedGridColumn
                With Col_Code_Fpa
                    .FieldName = "Κωδ. Φ.Π.Α"
                    .Visible = False
                    ' Numeric format type with no format string, so the value keeps the default
                    ' numeric rendering.
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                End With

                Dim Col_Perc_Fpa As New BandedGridColumn
                With Col_Perc_Fpa
                    .FieldName = "Φ.Π.Α (%)"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' The pattern gives thousands grouping and exactly two decimals: 1234.5 is
                    ' shown as 1,234.50, with the separators taken from the current culture.
                    .DisplayFormat.FormatString = "#,0.00"
                End With

                Dim Col_Item_Timh_Kostous As New BandedGridColumn
                With Col_Item_Timh_Kostous
                    .FieldName = "Τιμή Κόστους"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' The euro sign is a literal suffix in the pattern. Price cells therefore
                    ' render like "12.50 €", and the value itself stays numeric for sorting.
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Item_Timh_Yperxoindrikhs As New BandedGridColumn
                With Col_Item_Timh_Yperxoindrikhs
                    .FieldName = "Τιμή Υπερχονδρικής"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Item_Timh_Xondrikhs As New BandedGridColumn
                With Col_Item_Timh_Xondrikhs
                    .FieldName = "Τιμή Χονδρικής"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Item_Timh_Lianikhs As New BandedGridColumn
                With Col_Item_Timh_Lianikhs
                    .FieldName = "Τιμή Λιανικής"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_MK_Item_Mish_Sn As New BandedGridColumn
                With Col_MK_Item_Mish_Sn
                    .FieldName = "ΜΚ Κίνησης SN"
                    .Visible = False
                End With

                Dim Col_MK_Item_SS_Number As New BandedGridColumn
                With Col_MK_Item_SS_Number
                    .FieldName = "ΜΚ Serial Number"
                    .Visible = False
                End With

                Dim Col_SS_Number As New BandedGridColumn
                With Col_SS_Number
                    .FieldName = "Serial Number"
                    .Visible = True
                End With

                Dim Col_EOPYY_SN_Number As New BandedGridColumn
                With Col_EOPYY_SN_Number
                    .FieldName = "ΕΟΠΥΥ Serial Number"
                    .Visible = True
                End With

                Dim Col_Timologhsh_Ypoxrewsh_Enhlikism_Type As New BandedGridColumn
                With Col_Timologhsh_Ypoxrewsh_Enhlikism_Type
                    .FieldName = "Τύπος Συμμετοχής"
                    .Visible = True
                    ' Cells in this column are drawn through the form's TextEdit_Enhlikas
                    ' repository item instead of the default editor. Any display settings made on
                    ' that item apply here.
                    .ColumnEdit = Me.TextEdit_Enhlikas
                End With

                Dim Col_Qty As New BandedGridColumn
                With Col_Qty
                    .FieldName = "Ποσότητα"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With

                Dim Col_Unit_Price As New BandedGridColumn
                With Col_Unit_Price
                    .FieldName = "Τιμή Μονάδος"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' Unit price and initial total use three decimals, unlike the two-decimal
                    ' discount, subsidy and final amounts. The footer sum for the initial total
                    ' keeps three decimals as well.
                    .DisplayFormat.FormatString = "#,0.000 €"
                End With

                Dim Col_Total_Kabaro As New BandedGridColumn
                With Col_Total_Kabaro
                    .FieldName = "Αρχικό Σύνολο"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.000 €"
                End With

                Dim Col_Discount_Perc As New BandedGridColumn
                With Col_Discount_Perc
                    .FieldName = "Έκπτωση (%)"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.000"
                End With

                Dim Col_Discount_Price As New BandedGridColumn
                With Col_Discount_Price
                    .FieldName = "Έκπτωση (€)"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_EOPYY_Dothsh_Perc As New BandedGridColumn
                With Col_EOPYY_Dothsh_Perc
                    .FieldName = "Επιδότηση ΕΟΠΥΥ (%)"
                    .Visible = False
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.000"
                End With

                Dim Col_EOPYY_Dothsh_Price As New BandedGridColumn
                With Col_EOPYY_Dothsh_Price
                    .FieldName = "Επιδότηση ΕΟΠΥΥ (€)"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Timh_Meta_Ek_Fpa_Kath As New BandedGridColumn
                With Col_Timh_Meta_Ek_Fpa_Kath
                    .FieldName = "Τελική Τιμή (Καθαρά)"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Timh_Meta_Ek_Fpa As New BandedGridColumn
                With Col_Timh_Meta_Ek_Fpa
                    .FieldName = "Τελική Τιμή (Φ.Π.Α)"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                Dim Col_Timh_Meta_Ek As New BandedGridColumn
                With Col_Timh_Meta_Ek
                    .FieldName = "Τελική Τιμή (Σύνολο)"
                    .Visible = True
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With


                ' ΚΕΙΜΕΝΑ

                'Band1
                Dim Band_1 As New GridBand With {
                    .Caption = "Στοιχεία Πελάτη",
                    .Name = "Στοιχεία Πελάτη",
                    .VisibleIndex = 0
                    }
                ' The band header icons come from the project resources. A missing resource name
                ' fails at compile time, not at run time.
                Band_1.ImageOptions.Image = My.Resources.customer_16x16

                'Band2
                Dim Band_2 As New GridBand With {
                    .Caption = "Στοιχεία Παραστατικού",
                    .Name = "Στοιχεία Παραστατικού",
                    .VisibleIndex = 1
                    }
                Band_2.ImageOptions.Image = My.Resources.groupheader_16x16

                'Band3
                Dim Band_3 As New GridBand With {
                    .Caption = "Στοιχεία Είδους",
                    .Name = "Στοιχεία Είδους",
                    .VisibleIndex = 2
                    }
                Band_3.ImageOptions.Image = My.Resources.boproductgroup_16x16

                'Band4
                Dim Band_4 As New GridBand With {
                    .Caption = "Στοιχεία Serial Number",
                    .Name = "Στοιχεία Serial Number",
                    .VisibleIndex = 3
                    }
                Band_4.ImageOptions.Image = My.Resources.tag_16x16

                'Band5
                Dim Band_5 As New GridBand With {
                    .Caption = "Στοιχεία Πώλησης",
                    .Name = "Στοιχεία Πώλησης",
                    .VisibleIndex = 4
                    }
                Band_5.ImageOptions.Image = My.Resources.bosale_16x16


                ' The view has to be put back into the grid's view collection after it was cleared
                ' at the top. Without this, the grid would have no view to display.
                Grid_List.ViewCollection.Add(GV_List)
                ' Bands are attached to GV_List before any columns go into them. VisibleIndex 0 to
                ' 4 fixes their order: customer, document, item, serial number, sale.
                GV_List.Bands.AddRange({Band_1, Band_2, Band_3, Band_4, Band_5})

                'Add Columns to Band 1
                Band_1.Columns.Add(Col_Code)
                Band_1.Columns.Add(Col_AFM)
                Band_1.Columns.Add(Col_Name)
                Band_1.Columns.Add(Col_AMKA)

                'Add Columns to Band 2
                Band_2.Columns.Add(Col_Code_Doc)
                Band_2.Columns.Add(Col_MK_Doc)
                Band_2.Columns.Add(Col_Descr_Doc)
                Band_2.Columns.Add(Col_Series)
                Band_2.Columns.Add(Col_Number)
                Band_2.Columns.Add(Col_Date_Create)
                Band_2.Columns.Add(Col_Code_Katastimatiou)
                Band_2.Columns.Add(Col_Name_Katastimatiou)
                Band_2.Columns.Add(Col_Code_Apothikis)
                Band_2.Columns.Add(Col_Name_Apothiki)
                Band_2.Columns.Add(Col_MK_Kinishs)


                'Add Columns to Band 3
                Band_3.Columns.Add(Col_Item_Code)
                Band_3.Columns.Add(Col_Item_Descr)
                Band_3.Columns.Add(Col_Item_Code_Ergostasiou)
                Band_3.Columns.Add(Col_Item_Code_EKAPTY)
                Band_3.Columns.Add(Col_BarCode)
                Band_3.Columns.Add(Col_GTIN)
                Band_3.Columns.Add(Col_Group_EShop)
                Band_3.Columns.Add(Col_Code_Syskey_Item)
                Band_3.Columns.Add(Col_Code_Fpa)
                Band_3.Columns.Add(Col_Perc_Fpa)
                Band_3.Columns.Add(Col_Item_Timh_Kostous)
                Band_3.Columns.Add(Col_Item_Timh_Yperxoindrikhs)
                Band_3.Columns.Add(Col_Item_Timh_Xondrikhs)
                Band_3.Columns.Add(Col_Item_Timh_Lianikhs)

                'Add Columns to Band 4
                Band_4.Columns.Add(Col_MK_Item_Mish_Sn)
                Band_4.Columns.Add(Col_MK_Item_SS_Number)
                Band_4.Columns.Add(Col_SS_Number)
                Band_4.Columns.Add(Col_EOPYY_SN_Number)

                'Add Columns to Band 5
                Band_5.Columns.Add(Col_Timologhsh_Ypoxrewsh_Enhlikism_Type)
                Band_5.Columns.Add(Col_Qty)
                Band_5.Columns.Add(Col_Unit_Price)
                Band_5.Columns.Add(Col_Total_Kabaro)
                Band_5.Columns.Add(Col_Discount_Perc)
                Band_5.Columns.Add(Col_Discount_Price)
                Band_5.Columns.Add(Col_EOPYY_Dothsh_Perc)
                Band_5.Columns.Add(Col_EOPYY_Dothsh_Price)
                Band_5.Columns.Add(Col_Timh_Meta_Ek_Fpa_Kath)
                Band_5.Columns.Add(Col_Timh_Meta_Ek_Fpa)
                Band_5.Columns.Add(Col_Timh_Meta_Ek)

                '******SAVE/LOAD GRID LAYOUT******************************************
                Dim FILE_Layout = GV_List.Name & "_" & Me.RDG_Katastash.EditValue.ToString
                ' The layout is looked up by the form's Name together with the key. The result is
                ' used as the byte buffer of a MemoryStream, and Nothing means no layout is saved
                ' for this pair.
                Dim LayOutObj = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, FILE_Layout) 'Ean Yparxei 8etiko

                If LayOutObj IsNot Nothing Then

                    Dim msMemStream As New System.IO.MemoryStream(LayOutObj)
                    ' The saved layout replaces everything the Else branch would set. Colours,
                    ' widths, alignment and footer summaries all come from the stored layout,
                    ' which holds them because of the OptionsLayout settings above.
                    .RestoreLayoutFromStream(msMemStream)
                Else

                    ' Band colours are set before the loop below because the loop copies each
                    ' band's header colour to the headers of its columns. Setting them afterwards
                    ' would leave column headers uncoloured.
                    Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_2.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_3.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Band_4.AppearanceHeader.BackColor = Color.LightBlue
                    Band_5.AppearanceHeader.BackColor = Color.Yellow

                    'Create BAND Loop for Headers and column (standard view)
                    For b As Integer = 0 To GV_List.Bands.Count - 1
                        'Bands
                        GV_List.Bands(b).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        GV_List.Bands(b).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        'Columns in Bands
                        For i = 0 To GV_List.Bands(b).Columns.Count - 1
                            GV_List.Bands(b).Columns(i).AppearanceHeader.BackColor = GV_List.Bands(b).AppearanceHeader.BackColor
                            GV_List.Bands(b).Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next i
                    Next b

                    ' Base pixel widths are multiplied by MainForm.X_Ratio. With a ratio of 1.25,
                    ' "Επωνυμία" gets 220 × 1.25 = 275. The Double product is converted to the
                    ' Integer Width, so 65 × 1.25 = 81.25 becomes 81.
                    GV_List.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio
                    GV_List.Columns("Α.Φ.Μ").Width = 65 * MainForm.X_Ratio
                    GV_List.Columns("Επωνυμία").Width = 220 * MainForm.X_Ratio
                    GV_List.Columns("ΑΜΚΑ").Width = 85 * MainForm.X_Ratio

                    GV_List.Columns("Κωδ. Παραστατικού").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("ΜΚ Παραστατικού").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Περιγραφή Παραστατικού").Width = 210 * MainForm.X_Ratio
                    GV_List.Columns("Σειρά").Width = 40 * MainForm.X_Ratio
                    GV_List.Columns("Αριθμός").Width = 65 * MainForm.X_Ratio
                    GV_List.Columns("Ημερομηνία").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Καταστήματος Πώλησης").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Κατάστημα Πώλησης").Width = 120 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Αποθήκης Εξαγωγής").Width = 90 * MainForm.X_Ratio
                    GV_List.Columns("Αποθήκη Εξαγωγής").Width = 150 * MainForm.X_Ratio
                    GV_List.Columns("ΜΚ Κίνησης Είδους").Width = 65 * MainForm.X_Ratio

                    ' Code, series, number, date and branch/warehouse cells are centred. Name and
                    ' description columns keep the default alignment.
                    GV_List.Columns("Κωδ. Παραστατικού").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("ΜΚ Παραστατικού").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Σειρά").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Αριθμός").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Καταστήματος Πώλησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κατάστημα Πώλησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Αποθήκης Εξαγωγής").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Αποθήκη Εξαγωγής").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    GV_List.Columns("Περιγραφή Είδους").Width = 180 * MainForm.X_Ratio
                    GV_List.Columns("Κωδικός Είδους").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Κωδικός Εργοστασίου").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Κωδικός ΕΚΑΠΤΥ").Width = 95 * MainForm.X_Ratio
                    GV_List.Columns("Barcode").Width = 95 * MainForm.X_Ratio
                    GV_List.Columns("GTIN").Width = 95 * MainForm.X_Ratio
                    GV_List.Columns("Υποομάδα").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Φ.Π.Α").Width = 50 * MainForm.X_Ratio
                    GV_List.Columns("Φ.Π.Α (%)").Width = 45 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Κόστους").Width = 85 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Υπερχονδρικής").Width = 85 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Χονδρικής").Width = 85 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Λιανικής").Width = 85 * MainForm.X_Ratio

                    ' Only the item code is centred in the item band. Prices keep the default
                    ' alignment for numbers.
                    GV_List.Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    GV_List.Columns("ΜΚ Κίνησης SN").Width = 65 * MainForm.X_Ratio
                    GV_List.Columns("ΜΚ Serial Number").Width = 65 * MainForm.X_Ratio
                    GV_List.Columns("Serial Number").Width = 80 * MainForm.X_Ratio

                    GV_List.Columns("ΕΟΠΥΥ Serial Number").Width = 140 * MainForm.X_Ratio

                    ' Sale-band widths are scaled by the same ratio. The three final-price columns
                    ' share 120 so that their totals line up.
                    GV_List.Columns("Τύπος Συμμετοχής").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Ποσότητα").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Μονάδος").Width = 80 * MainForm.X_Ratio

                    GV_List.Columns("Αρχικό Σύνολο").Width = 120 * MainForm.X_Ratio
                    GV_List.Columns("Έκπτωση (%)").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Έκπτωση (€)").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Επιδότηση ΕΟΠΥΥ (%)").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Επιδότηση ΕΟΠΥΥ (€)").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Τελική Τιμή (Καθαρά)").Width = 120 * MainForm.X_Ratio
                    GV_List.Columns("Τελική Τιμή (Φ.Π.Α)").Width = 120 * MainForm.X_Ratio
                    GV_List.Columns("Τελική Τιμή (Σύνολο)").Width = 120 * MainForm.X_Ratio

                    GV_List.Columns("Τύπος Συμμετοχής").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' A Count summary on the name column gives the number of rows in the footer,
                    ' so 12 rows display as "# 12 # ".
                    GV_List.Columns("Επωνυμία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Επωνυμία", "# {0} # "))
                    ' Sum summaries total each amount column over all rows. Their format strings
                    ' mirror the cell formats: three decimals for the initial total, two for the
                    ' rest.
                    GV_List.Columns("Ποσότητα").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα", "{0:#,0.00 }"))

                    ' Summaries are added only in this default branch. When a saved layout is
                    ' restored, the footer totals are whatever that layout stored.
                    GV_List.Columns("Αρχικό Σύνολο").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αρχικό Σύνολο", "{0:#,0.000} € "))
                    GV_List.Columns("Έκπτωση (€)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Έκπτωση (€)", "{0:#,0.00} € "))
                    GV_List.Columns("Επιδότηση ΕΟΠΥΥ (€)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Επιδότηση ΕΟΠΥΥ (€)", "{0:#,0.00} € "))
                    GV_List.Columns("Τελική Τιμή (Καθαρά)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Τιμή (Καθαρά)", "{0:#,0.00} € "))
                    GV_List.Columns("Τελική Τιμή (Φ.Π.Α)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Τιμή (Φ.Π.Α)", "{0:#,0.00} € "))
                    GV_List.Columns("Τελική Τιμή (Σύνολο)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Τιμή (Σύνολο)", "{0:#,0.00} € "))

                End If

            End With

        Catch ex As Exception
            ' The wait form is closed first if it is showing, so the error message is not left
            ' behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The exception is swallowed after the message, and the caller continues with whatever
            ' state the view reached. The inner exception's full text, stack trace included, is
            ' appended when one exists.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
