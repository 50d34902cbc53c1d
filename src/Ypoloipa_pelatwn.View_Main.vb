' Builds the main banded grid view of a customer-balances form from scratch and refreshes its data
' on demand. Fr_Arxikopoihsh_View_Main first sets the view options. It then creates twenty-one
' columns in six bands and either restores a layout returned by Load_Grid_Layout or applies
' default colours, widths and footer summaries. After that it locks editing on all but seven
' columns and adds a data-bar rule to the Σύνολο column. BTN_Refresh_ItemClick runs
' Fr_Run_Refresh_Query behind a wait form that is closed whether the query succeeds or fails.
' Exceptions raised inside either method's Try block are shown in a message box rather than
' escaping.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Data
Imports System.IO
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Πλήκτρα του Form"

#End Region

#Region "Αρχικοποιήσεις"

    ''' <summary>
    ''' Rebuilds View_Main in a fixed order: view options, then columns and bands, then the saved or
    ''' default layout, then edit locks and the format rule. The layout restore needs the columns to
    ''' exist first. The edit locks and the format rule come after the restore, so a stored layout
    ''' cannot override them. An exception stops the build where it happened and is reported in a
    ''' message box, leaving the view partly built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' The grid is detached from its data and its view list, and the view's columns and
            ' bands are cleared. A second call therefore starts from an empty view instead of
            ' adding another set of columns beside the first.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()
            Dim _GV_List As BandedGridView = GV_List 'Με το GridView προκαλούνται λάθη κατά την ενεργοποίηση του CustomDrawCell
            ' This name and the form's Name are the key passed to Load_Grid_Layout, so changing it
            ' makes the lookup use a different key.
            _GV_List.Name = "View_Main"
            _GV_List.Columns.Clear()
            _GV_List.Bands.Clear()
            _GV_List.OptionsLayout.StoreAllOptions = True 'Αυτές οι τρεις γραμμές είναι απαραίτητες για να αποθηκεύονται ορισμένες ιδιότητες των Columns
            _GV_List.OptionsLayout.Columns.StoreAppearance = True
            _GV_List.OptionsLayout.StoreVisualOptions = True
            _GV_List.OptionsLayout.StoreAppearance = True
            _GV_List.OptionsLayout.StoreDataSettings = True 'Αποθηκεύει και στοιχεία κελιών όπως το DisplayFormat.FormatString
            _GV_List.OptionsLayout.StoreFormatRules = True 'Apothikeuei kai styles kelion pou allazei anaxetika
            '**************************************************************************************************
            'Χρώμα Εστιασμένης Γραμμής. Το μπλε είναι στον Default Theme
            _GV_List.Appearance.FocusedRow.ForeColor = Color.Blue
            _GV_List.OptionsPrint.PrintDetails = True 'Για να τυπώνει το expanded view των masterdatail views
            'Ρυθμίσεις του GridView σε σχέση με το Customization, και την εμφάνιση
            _GV_List.OptionsCustomization.AllowColumnMoving = True 'Remove the ability of drag_and_drop. Works good only if the RowHeder shows
            _GV_List.OptionsCustomization.AllowSort = True
            ' With filtering, grouping and the group panel switched off, users cannot narrow or
            ' regroup rows through the column menus, so the footer summaries add up the rows as
            ' loaded.
            _GV_List.OptionsCustomization.AllowFilter = False
            _GV_List.OptionsCustomization.AllowGroup = False 'Most important : If true leaves blank the file
            _GV_List.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways 'Εμφάνιση του plus minus (expand - collapse) simbols
            _GV_List.OptionsView.ColumnAutoWidth = False 'se αυτή τη ρυθμιση δουλευει το GridColumn.FillWeight (εμφανιση κολωνας με bestfit)
            _GV_List.OptionsView.RowAutoHeight = True 'Αυτόματο Ύψος στις σειρές του grid και κάθε κελί 
            _GV_List.OptionsView.ColumnHeaderAutoHeight = False 'Αυτόματο Ύψος στις σειρές του grid
            ' The footer must be shown for the count, sum and custom summaries attached in the
            ' default-layout branch to be visible at all.
            _GV_List.OptionsView.ShowFooter = True
            _GV_List.OptionsView.ShowGroupPanel = False '(Ομαδοποίηση Στηλών) Όλο το panel όπου μπαίνουν οι τίτλοι για να δημιουργηθεί group
            _GV_List.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
            _GV_List.OptionsView.AllowCellMerge = False 'Οι κολώνες που είναι διπλές να μπαίνουν ως μια σε ένα
            _GV_List.OptionsView.EnableAppearanceEvenRow = True

            ' With these menu items off, users cannot add, change or conditionally format footer
            ' summaries. The footer shows only what this method or the restored layout defines.
            _GV_List.OptionsMenu.ShowGroupSummaryEditorItem = False
            _GV_List.OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
            _GV_List.OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
            _GV_List.OptionsMenu.EnableFooterMenu = False
            _GV_List.OptionsMenu.ShowConditionalFormattingItem = False 'The ShowConditionalFormattingItem property hides the existing Conditional Formatting item in the footer column menu that, when clicked, opens a submenu with various options to apply formatting rules to the Summary (footer) cells.

            '*************************************************************************************
            '*************************************************************************************
            'Ρυθμίσεις για το find panel μέσα στο GridView
            _GV_List.OptionsFind.ShowFindButton = False
            ' The find panel and its button are disabled, so the behaviour and parser settings
            ' that follow only matter if the panel is enabled later.
            _GV_List.OptionsFind.AllowFindPanel = False 'Εμφάνιση ή όχι του Find panel
            _GV_List.OptionsFind.ShowCloseButton = False
            _GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            _GV_List.OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
            '*************************************************************************************
            '*************************************************************************************
            'My custom properties
            _GV_List.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDown
            ' The view must be editable for any in-cell editor to open, including the check boxes
            ' and button edits. Which columns actually accept edits is narrowed later by the
            ' AllowEdit loop.
            _GV_List.OptionsBehavior.Editable = True
            _GV_List.OptionsBehavior.ReadOnly = False
            ' Cell-based multi-selection, with column headers left out of clipboard copies, lets
            ' users copy a block of values without header text.
            _GV_List.OptionsSelection.MultiSelect = True
            _GV_List.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
            _GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

            '***********************************************************************************************************************************************************************
            'COLUMNS 
            '***********************************************************************************************************************************************************************
            Dim _Col_Enable_Mode As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Ενεργός",
                .Visible = True,
                .ColumnEdit = Grid_Image_Checkbox
            }
            ' Κωδ. and ΑΦΜ start hidden but stay in the customer band, and the default branch
            ' still gives them widths, so they have a set size if shown.
            Dim _Col_Trd_ID As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Κωδ.",
                .Visible = False
            }
            Dim _Col_AFM As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "ΑΦΜ",
                .Visible = False
            }
            ' Επωνυμία uses Grid_Kartela_ButtonEdit, and it is one of the columns re-enabled for
            ' editing later, because an in-cell editor only activates on columns that allow
            ' editing.
            Dim _Col_Perigrafh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Επωνυμία",
                .Visible = True,
                .ColumnEdit = Grid_Kartela_ButtonEdit
            }
            Dim _Col_Tel_Epi As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Τηλέφωνα Επικοινωνίας",
                .Visible = True
            }

            Dim _Col_Sunolo As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Σύνολο",
                .Visible = True
            }
            ' Σύνολο and the four period columns share the "#,0.00" format. For example, 1234.5 is
            ' shown as 1,234.50, using the current culture's group and decimal separators.
            _Col_Sunolo.DisplayFormat.FormatType = FormatType.Numeric
            _Col_Sunolo.DisplayFormat.FormatString = "#,0.00"

            Dim _Col_P1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Περίοδος 1",
                .Visible = True
            }
            _Col_P1.DisplayFormat.FormatType = FormatType.Numeric
            _Col_P1.DisplayFormat.FormatString = "#,0.00"

            Dim _Col_P2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Περίοδος 2",
                .Visible = True
            }
            _Col_P2.DisplayFormat.FormatType = FormatType.Numeric
            _Col_P2.DisplayFormat.FormatString = "#,0.00"

            Dim _Col_P3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Περίοδος 3",
                .Visible = True
            }
            _Col_P3.DisplayFormat.FormatType = FormatType.Numeric
            _Col_P3.DisplayFormat.FormatString = "#,0.00"

            Dim _Col_P4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Περίοδος 4",
                .Visible = True
            }
            _Col_P4.DisplayFormat.FormatType = FormatType.Numeric
            _Col_P4.DisplayFormat.FormatString = "#,0.00"


            ' "#,0.##" drops trailing zeros, unlike the balance columns. For example, 1500 shows
            ' as 1,500 and 12.5 shows as 12.5.
            Dim _Col_Pos As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Ποσό",
                .Visible = True
            }
            _Col_Pos.DisplayFormat.FormatType = FormatType.Numeric
            _Col_Pos.DisplayFormat.FormatString = "#,0.##"

            ' Ημέρες and Τρόπος Είσπραξης get no display format, so their values are shown as they
            ' come from the data source.
            Dim _Col_Hmeres As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Ημέρες",
                .Visible = True
            }
            Dim _Col_Tropos_Einspraxhs As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Τρόπος Είσπραξης",
                .Visible = True
            }


            ' Χρέωση and Πίστωση are placed in the Τελευταίες Κινήσεις band, which starts hidden,
            ' so they are not seen by default despite Visible = True.
            Dim _Col_Xreosi As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Χρέωση",
                .Visible = True
            }
            Dim _Col_Pistosi As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Πίστωση",
                .Visible = True
            }

            ' Send Email and Send SMS share the Grid_Checkbox repository item, and both result
            ' columns share Grid_Result_Checkbox. A setting changed on one shared item affects
            ' both of its columns.
            Dim _Col_SendMail_1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Send Email",
                .Visible = True,
                .ColumnEdit = Grid_Checkbox
            }
            ' The contact address and phone columns use their own button editors and are among the
            ' columns left editable after the lock-down.
            Dim _Col_Email_Logistiriou As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Email Λογιστηρίου",
                .Visible = True,
                .ColumnEdit = Grid_Mail_ButtonEdit
            }
            Dim _Col_Email_Result As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Email Result",
                .Visible = True,
                .ColumnEdit = Grid_Result_Checkbox
            }
            Dim _Col_SendMail_2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Send SMS",
                .Visible = True,
                .ColumnEdit = Grid_Checkbox
            }
            Dim _Col_SMS_Logistiriou As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "Τηλέφωνο Λογιστηρίου",
                .Visible = True,
                .ColumnEdit = Grid_SMS_ButtonEdit
            }
            Dim _Col_SMS_Result As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                .FieldName = "SMS Result",
                .Visible = True,
                .ColumnEdit = Grid_Result_Checkbox
            }
            '***********************************************************************************************************************************************************************


            '***********************************************************************************************************************************************************************
            'BANDS 
            '***********************************************************************************************************************************************************************
            Dim _Band_Customer As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                 .Caption = "Στοιχεία Πελάτη",
                 .Name = "Στοιχεία Πελάτη",
                 .VisibleIndex = 0,
                 .Visible = True
            }
            ' VisibleIndex 0 to 5 fixes the left-to-right band order: Στοιχεία Πελάτη, Υπόλοιπα,
            ' Πιστωτικά Όρια, Τελευταίες Κινήσεις, Email, SMS.
            Dim _Band_Upoloipa As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                .Caption = "Υπόλοιπα",
                .Name = "Υπόλοιπα",
                .VisibleIndex = 1,
                .Visible = True
            }
            Dim _Band_Piftotika_Orio As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                .Caption = "Πιστωτικά Όρια",
                .Name = "Πιστωτικά Όρια",
                .VisibleIndex = 2,
                .Visible = True
            }
            ' This is the only band created with Visible = False, so both of its columns are
            ' hidden until the band is shown.
            Dim _Band_Teleytaies_Kinhseis As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                .Caption = "Τελευταίες Κινήσεις",
                .Name = "Τελευταίες Κινήσεις",
                .VisibleIndex = 3,
                .Visible = False
            }
            Dim _Band_eMail As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                .Caption = "Email",
                .Name = "Email",
                .VisibleIndex = 4,
                .Visible = True
            }
            Dim _Band_SMS As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                .Caption = "SMS",
                .Name = "SMS",
                .VisibleIndex = 5,
                .Visible = True
            }
            ' Band icons are set before the layout step and are assigned in both branches.
            _Band_Customer.ImageOptions.Image = My.Resources.customer_16x16
            _Band_Upoloipa.ImageOptions.Image = My.Resources.bar2_16x16
            _Band_Piftotika_Orio.ImageOptions.Image = My.Resources.gaugestylerightquartercircular_16x16
            _Band_Teleytaies_Kinhseis.ImageOptions.Image = My.Resources.columnwidth_16x16
            _Band_eMail.ImageOptions.Image = My.Resources.send_16x16
            _Band_SMS.ImageOptions.Image = My.Resources.phone_16x16

            ' The bands join the view before any column is assigned to them. Columns reach the
            ' view only through these bands; no column is added to the view's Columns collection
            ' directly here.
            _GV_List.Bands.AddRange(New GridBand() {_Band_Customer, _Band_Upoloipa, _Band_Piftotika_Orio, _Band_Teleytaies_Kinhseis, _Band_eMail, _Band_SMS})
            _Band_Customer.Columns.Add(_Col_Enable_Mode)
            _Band_Customer.Columns.Add(_Col_Trd_ID)
            _Band_Customer.Columns.Add(_Col_AFM)
            _Band_Customer.Columns.Add(_Col_Perigrafh)
            _Band_Customer.Columns.Add(_Col_Tel_Epi)
            _Band_Upoloipa.Columns.Add(_Col_Sunolo)
            _Band_Upoloipa.Columns.Add(_Col_P1)
            _Band_Upoloipa.Columns.Add(_Col_P2)
            _Band_Upoloipa.Columns.Add(_Col_P3)
            _Band_Upoloipa.Columns.Add(_Col_P4)
            _Band_Piftotika_Orio.Columns.Add(_Col_Pos)
            _Band_Piftotika_Orio.Columns.Add(_Col_Hmeres)
            _Band_Piftotika_Orio.Columns.Add(_Col_Tropos_Einspraxhs)
            _Band_Teleytaies_Kinhseis.Columns.Add(_Col_Xreosi)
            _Band_Teleytaies_Kinhseis.Columns.Add(_Col_Pistosi)
            _Band_eMail.Columns.Add(_Col_SendMail_1)
            _Band_eMail.Columns.Add(_Col_Email_Logistiriou)
            _Band_eMail.Columns.Add(_Col_Email_Result)
            _Band_SMS.Columns.Add(_Col_SendMail_2)
            _Band_SMS.Columns.Add(_Col_SMS_Logistiriou)
            _Band_SMS.Columns.Add(_Col_SMS_Result)
            '***********************************************************************************************************************************************************************


            'LAYOUT ===>> Ανά παντα μετα την δνμιουργεια των κολλωνων.
            Dim _MemoryStreams As Stream
            Dim bytes() As Byte
            ' A returned byte array selects the restore branch; Nothing means no saved layout and
            ' selects the default styling, widths and summaries.
            bytes = Load_Grid_Layout(Name, _GV_List.Name)
            If bytes IsNot Nothing Then
                ' A new MemoryStream starts at position 0, so RestoreLayoutFromStream reads the
                ' saved layout from its first byte.
                _MemoryStreams = New MemoryStream(bytes)
                _GV_List.RestoreLayoutFromStream(_MemoryStreams)
            Else
                ' Band colours must be set before the loop below, because that loop copies each
                ' band's colour into its columns' headers. Reversing the order would leave the
                ' column headers uncoloured.
                _Band_Customer.AppearanceHeader.BackColor = Color.Aquamarine
                _Band_Upoloipa.AppearanceHeader.BackColor = Color.SkyBlue
                _Band_Piftotika_Orio.AppearanceHeader.BackColor = Color.PaleTurquoise
                _Band_Teleytaies_Kinhseis.AppearanceHeader.BackColor = Color.LightBlue
                _Band_eMail.AppearanceHeader.BackColor = Color.Yellow
                _Band_SMS.AppearanceHeader.BackColor = Color.LemonChiffon
                ' The loop covers every band, including the hidden Τελευταίες Κινήσεις band, so
                ' its columns are styled too.
                For ii As Integer = 0 To _GV_List.Bands.Count - 1
                    _GV_List.Bands(ii).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    _GV_List.Bands(ii).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For jj As Integer = 0 To _GV_List.Bands(ii).Columns.Count - 1
                        _GV_List.Bands(ii).Columns.Item(jj).AppearanceHeader.BackColor = _GV_List.Bands(ii).AppearanceHeader.BackColor
                        _GV_List.Bands(ii).Columns.Item(jj).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next
                ' Columns are found by FieldName, and each default width is multiplied by X_Ratio;
                ' with a ratio of 1.5, Επωνυμία's 230 becomes 345. A misspelled name finds no
                ' column, so the assignment throws and the Catch ends the build.
                _GV_List.Columns("Ενεργός").Width = 50 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Κωδ.").Width = 43 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("ΑΦΜ").Width = 70 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Επωνυμία").Width = 230 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Τηλέφωνα Επικοινωνίας").Width = 150 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("ΑΦΜ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                _GV_List.Columns("Σύνολο").Width = 110 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Περίοδος 1").Width = 110 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Περίοδος 2").Width = 110 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Περίοδος 3").Width = 110 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Περίοδος 4").Width = 110 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Ποσό").Width = 70 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Ημέρες").Width = 50 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Τρόπος Είσπραξης").Width = 140 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Χρέωση").Width = 190 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Πίστωση").Width = 190 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Send Email").Width = 68 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Email Λογιστηρίου").Width = 220 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Email Result").Width = 80 * My.Forms.MainForm.X_Ratio
                ' MinWidth stops Email Result from being narrowed below its default width.
                _GV_List.Columns("Email Result").MinWidth = 80 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Send SMS").Width = 68 * My.Forms.MainForm.X_Ratio
                _GV_List.Columns("Τηλέφωνο Λογιστηρίου").Width = 220 * My.Forms.MainForm.X_Ratio
                ' The count summary on Επωνυμία shows the number of rows; 37 rows display as "# 37
                ' # ".
                _Col_Perigrafh.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Count, "Επωνυμία", "# {0} # "))
                ' The sum footer uses "{0:0,#.00} € ", so 12345.6 displays as 12,345.60 € with
                ' culture separators. These footer items are created only when no saved layout was
                ' found.
                _Col_Sunolo.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Σύνολο", "{0:0,#.00} € "))
                _Col_P1.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Περίοδος 1", "{0:0,#.00} € "))
                ' Each period column gets a second footer item of type Custom, tagged "1" to "4".
                ' The grid gets its value from custom summary calculation, where the tag tells the
                ' periods apart, and shows it with up to two decimals and a percent sign; for
                ' example, 12.5 shows as "12.5 % ".
                _Col_P1.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Custom, "Περίοδος 1", "{0:0,#.##} % ", "1"))
                _Col_P2.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Περίοδος 2", "{0:0,#.00} € "))
                _Col_P2.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Custom, "Περίοδος 2", "{0:0,#.##} % ", "2"))
                _Col_P3.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Περίοδος 3", "{0:0,#.00} € "))
                _Col_P3.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Custom, "Περίοδος 3", "{0:0,#.##} % ", "3"))
                _Col_P4.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Sum, "Περίοδος 4", "{0:0,#.00} € "))
                _Col_P4.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(SummaryItemType.Custom, "Περίοδος 4", "{0:0,#.##} % ", "4"))
            End If
            ' This loop runs after the restore, so whatever AllowEdit the layout carried, every
            ' column is made read-only before the exceptions below.
            For ind As Integer = 0 To GV_List.Columns.Count - 1
                GV_List.Columns(ind).OptionsColumn.AllowEdit = False
            Next

            ' Only seven columns accept edits: Επωνυμία with its button editor, the two send check
            ' boxes, the email and phone editors, and the two result check boxes.
            _Col_Perigrafh.OptionsColumn.AllowEdit = True
            _Col_SendMail_1.OptionsColumn.AllowEdit = True
            _Col_Email_Logistiriou.OptionsColumn.AllowEdit = True
            _Col_SendMail_2.OptionsColumn.AllowEdit = True
            _Col_SMS_Logistiriou.OptionsColumn.AllowEdit = True
            _Col_Email_Result.OptionsColumn.AllowEdit = True
            _Col_SMS_Result.OptionsColumn.AllowEdit = True


            '#################################################################################################
            'CONDITIONAL FORMATTING GIA TA PERIEXOMENA TOU ΥΠΟΛΟΙΠΟΥ
            '#################################################################################################
            Dim Eikona_Overpass As DevExpress.XtraEditors.FormatConditionRuleDataBar = New DevExpress.XtraEditors.FormatConditionRuleDataBar() With {
                .PredefinedName = "Light Blue Gradient"
            }
            ' The data bar fills each Σύνολο cell in proportion to its value relative to the
            ' column's range, using the predefined "Light Blue Gradient" style. It is added in
            ' both branches.
            _GV_List.FormatRules.Add(New GridFormatRule() With {
                .Column = _GV_List.Columns("Σύνολο"),
                .Rule = Eikona_Overpass
            })
        Catch ex As Exception
            ' The message names the method and includes the exception's message and, when present,
            ' the inner exception's full text.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region


#Region "Κουμπιά - Εντολές"
    ''' <summary>
    ''' Refreshes the list behind a wait form. The Finally block closes that form whether the query
    ''' succeeds or throws.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The visibility check avoids calling ShowWaitForm when a wait form is already on
            ' screen.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm() 'Εμφάνισε την φόρμα αναμονής
            ' The description is set whether the wait form was opened here or was already showing.
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            ' Fr_Run_Refresh_Query runs while the wait form is up, and any exception it throws
            ' goes to the Catch below.
            Fr_Run_Refresh_Query()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block closes the wait form on success and on failure, and only when it
            ' is actually visible.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm() 'Κλείσε την φόρμα αναμονής
        End Try
    End Sub

#End Region


End Class
