' Handles the ribbon, grid and filter events of the customer card form, whose list GV_List holds
' movement rows with debit, credit and running-balance columns. Picking a customer in
' Combo_Epwnymia loads a one-row table "Stoixeia_Pelath" into TMP_DataSet with payment terms and
' the carried-over balance. Fr_Updates_Footer_Texts reads that row later, so a customer must be
' loaded before the totals are refreshed while the carried-over box is checked. The type check
' boxes rebuild the filter on the "Τύπος" column, and each column filter change refreshes the
' running balance and the three status-bar totals. The row context menu and Copy_Headers_Enabled
' share state for clipboard copies, while export, preview and print work on the same list.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.Export
Imports DevExpress.Data.Linq.Helpers
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class Kartela_pelath
    Inherits XtraForm

#Region " RIBBONCONTROL Functions "

    ' Εξαγωγή σε αρχείο PDF -> ΕΠΙΣΤΡΕΦΕΙ TRUE ή FALSE ΩΣ ΑΠΟΤΕΛΕΣΜΑ
    Private Sub BTN_Export_PDF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            ' An unbound grid has nothing to export, so the user is told and the save dialog never
            ' opens.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me,
                                    "Η λίστα είναι άδεια.",
                                    "Μήνυμα Ενημέρωσης",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SaveFileDialog As New XtraSaveFileDialog
            SaveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
            SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            With SaveFileDialog
                If .ShowDialog() = DialogResult.OK Then
                    GV_List.ExportToPdf(.FileName)

                    ' The offer to open the file appears only when the file is found on disk after
                    ' the export; otherwise nothing more is shown.
                    If Check_File_Exists(.FileName) = True Then
                        If XtraMessageBox.Show(Me,
                                               "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                               "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Quoting the path keeps a name with spaces as one argument, and the
                            ' shell opens it with the program registered for .pdf.
                            Process.Start("""" + .FileName + """")
                        End If
                    End If

                End If
            End With

        Catch ex As Exception
            ' Any failure ends here and is reported with its message, whether it comes from the
            ' dialog, the export or opening the file.
            XtraMessageBox.Show(Me,
                                "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ' Ενεργοποίηση - Απενεργοποίηση RibbonControl
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            ' Only a right-click on a Quick Access Toolbar item is changed; other customization
            ' menus keep all their entries.
            If e.HitInfo.HitTest = RibbonHitTest.QATItem Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Entries are matched by caption against the active localized text, so the
                    ' customize-toolbar entry is hidden in whatever language the localizer
                    ' supplies, and every other link stays visible.
                    link.Visible = (link.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.CustomizeQAT))
                Next link
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " GridControl Functions "

    ' OnCustomDrawBandHeader
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Only headers drawn inside the customization form are recoloured, and only when the
            ' band has its own header colour; AllowColoring lets that colour show through the
            ' skin.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ' OnCustomDrawColumnHeader
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            ' Columns follow the same rule as bands: in the customization form they show the
            ' header colour set on the column.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        ' TryCast yields Nothing for a sender that is not a GridView; the Name reads below would
        ' then throw, and the empty catch swallows the error.
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Try


            ' The default row menu is replaced only over a data cell. RowHandle above -1 excludes
            ' group rows and the new-item row, which use negative handles.
            If e.MenuType = GridMenuType.Row AndAlso Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()

                ' The check item starts from Copy_Headers_Enabled, so each time the menu opens it
                ' shows the state chosen last time.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New System.EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", New System.EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New System.EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))

                Dim TMP_Grid_View As String = View.Name.ToString
                If TMP_Grid_View = "View_Main" Then
                End If

            End If

            ' The column header menu of the view named View_Main loses its sort, group,
            ' filter-editor and best-fit commands; other views keep the full menu.
            If e.MenuType = GridMenuType.Column Then
                Dim TMP_Grid_View As String = View.Name.ToString
                If TMP_Grid_View = "View_Main" Then
                    e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                    e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                    e.Menu.Remove(GridStringId.MenuColumnClearSorting)
                    e.Menu.Remove(GridStringId.MenuColumnGroup)
                    e.Menu.Remove(GridStringId.MenuColumnFilterEditor)
                    e.Menu.Remove(GridStringId.MenuColumnBestFit)
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ' Μορφοποίηση ονομάτων Columns στο Customization Form
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The cast assumes the customization form is an XtraForm; if it is not, the exception is
        ' not caught here.
        CType(GV_List.CustomizationForm, XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

    ' Βαφή του Footer του GridControl όπου εμφανίζονται τα Σύνολα των αριθμητικών Columns του GridControl
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            ' Hidden columns, and any column whose field is not in the list below, keep the
            ' default footer drawing.
            If Not e.Column.Visible Then Exit Sub

            Dim TMP_Array_Columns As String() = New String() {"Παραστατικό", "Καθαρά", "Φ.Π.Α", "Χρέωση", "Πίστωση"}

            If Not TMP_Array_Columns.Contains(e.Column.FieldName) Then
                Exit Sub
            End If

            ' DefaultDraw paints the standard cell, and the custom fill then covers it. r is
            ' shrunk by one pixel on each side, which leaves a one-pixel blue frame from the
            ' full-bounds fill. For example, bounds 100x20 at (0,0) give an inner rectangle 98x18
            ' at (1,1).
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)

            ' The font is disposed at the end of the block, after DrawString has used it.
            Using satHeaderFont As New Font("Tahoma", 10, FontStyle.Bold)

                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                Using headerBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(headerBrush, r)
                End Using

                e.Appearance.Font = satHeaderFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using

            ' Handled stops the grid from drawing over the custom painting.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ' Ανανέωση Footer Texts όταν αλλάζει ένα φίλτρο σε κάποια Column
    Private Sub GV_List_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        ' The running balance and the status-bar totals depend on the visible rows, so they are
        ' recomputed after every column filter change.
        Fr_Updates_Footer_Texts()
    End Sub

#End Region

#Region " Copy/Past Functions "

    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' The sender is the check item from the row menu. Its new state goes both into the field
        ' read when the menu is next built and into the clipboard option that CopyToClipboard
        ' uses.
        If (TryCast(sender, DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)

        Try

            ' Copies from the grid control's focused view, which may differ from GV_List. If the
            ' focused view is not a GridView, View is Nothing and the call fails into the catch
            ' below.
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' The mode is set just before copying because both copy commands share this option,
            ' and each must override whatever the other left.
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf &
                                "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)

        Try

            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' Formatted mode carries the display formatting and appearance, unlike the plain-text
            ' copy above.
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf &
                                "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region " EDIT VALUE CHANGED "

    Private Sub Combo_Epwnymia_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Epwnymia.EditValueChanged
        Try

            ' Empty or non-numeric values are ignored, since the value is inserted into the query
            ' as the customer code.
            If Combo_Epwnymia.EditValue Is Nothing OrElse Combo_Epwnymia.EditValue.ToString = "" Then Exit Sub
            If Not IsNumeric(Combo_Epwnymia.EditValue.ToString) Then Exit Sub


            ' The lookup list is fetched once and then reused by later selections. Entries 0 and 1
            ' are read below, so the list needs at least two items; an empty entry turns that
            ' column into a constant empty string.
            If List_Apostoles_Euresh_Stoixeiwn_ERP.Count = 0 Then
                List_Apostoles_Euresh_Stoixeiwn_ERP = Apostoles_Euresh_Stoixeiwn_ERP()
            End If


            ' Without GROUP BY, the SUM aggregates fold all joined t01 rows into one result row.
            ' The carried-over balance is p03 minus p04 over rows whose p02 is earlier than the
            ' start date: for example, rows of 100/0 and 0/30 before that date give 70.00.
            Dim TMP_SQL As String = "
				SELECT
					a01.nr01	  AS 'Κωδικός',
					Trim(a01.p19) AS 'Επωνυμία',
					Trim(a01.p20) AS 'ΑΦΜ',
					Trim(a01.p4)  AS 'Διεύθυνση', 
" &
(If(List_Apostoles_Euresh_Stoixeiwn_ERP(0).ToString <> "", " a01." & List_Apostoles_Euresh_Stoixeiwn_ERP(0).ToString, "''")) & "     AS 'E-mail', 
" & (If(List_Apostoles_Euresh_Stoixeiwn_ERP(1).ToString <> "", " a01." & List_Apostoles_Euresh_Stoixeiwn_ERP(1).ToString, "''")) & "           AS 'SMS', 
					a01.p27		  AS 'Όριο Πίστωσης (Ποσό)',
					a14.p012      AS 'Όριο Πίστωσης (Ημέρες)',
					a14.p01		  AS 'Τρόπος Είσπραξης',
					ROUND(SUM(IF(t01.p02 < '[%%HM_APO%%]', t01.p03, 0)) - SUM(IF(t01.p02 < '[%%HM_APO%%]', t01.p04, 0)), 2) AS 'Υπόλοιπο (Από Μεταφορά)'
				FROM [PEG_DB].a01
				LEFT JOIN a14 ON a01.p02 = a14.nr01
				LEFT JOIN t01 ON a01.p21 = t01.p01
				WHERE a01.nr01 = '[%%KWD_PEL%%]'"

            ' Values are spliced into the text by Replace. The start date is formatted as
            ' yyyy/MM/dd so that it compares with t01.p02.
            TMP_SQL = TMP_SQL.Replace("[%%KWD_PEL%%]", Combo_Epwnymia.EditValue.ToString)
            TMP_SQL = TMP_SQL.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            TMP_SQL = TMP_SQL.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' The previous customer's table is dropped first because the DataSet rejects a second
            ' table with the same name; Fr_Updates_Footer_Texts then reads this fresh row.
            If TMP_DataSet.Tables.Contains("Stoixeia_Pelath") Then
                TMP_DataSet.Tables.Remove("Stoixeia_Pelath")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL, "Stoixeia_Pelath"))


            ' The aggregate query without GROUP BY returns a single row. Null fields from an
            ' unknown customer make the conversions below throw, and the catch then clears the
            ' labels and reports the error.
            TLS_Item_Tropos_Eisprakshs.Text = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Τρόπος Είσπραξης").ToString

            ' The amount is rounded to two places and shown with group separators. For example,
            ' 1500.456 becomes "1.500,46 €" under Greek culture settings and "1,500.46 €" under
            ' English ones.
            TLS_Item_Orio_Pistwshs_Poso.Text = Math.Round(CDbl(TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Όριο Πίστωσης (Ποσό)")), 2).ToString("N2") & " €"
            TLS_Item_Orio_Pistwshs_Hmeres.Text = TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Όριο Πίστωσης (Ημέρες)").ToString


        Catch ex As Exception
            ' The labels are cleared so that no value from the previous customer stays beside the
            ' error.
            TLS_Item_Tropos_Eisprakshs.Text = ""
            TLS_Item_Orio_Pistwshs_Poso.Text = ""
            TLS_Item_Orio_Pistwshs_Hmeres.Text = ""
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Combo_Epwnymia_EditValueChanged)." & vbCrLf &
                                "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " CHECKED CHANGED "

    Private Sub CHK_View_Timologia_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_View_Timologia.CheckedChanged, CHK_View_Deltia_Apostolhs.CheckedChanged, CHK_View_Apodeikseis.CheckedChanged, CHK_View_Loipes_Kinhseis.CheckedChanged, CHK_View_Ypoloipo_Apo_Metafora.CheckedChanged
        Try

            ' Before data is loaded, the "Τύπος" column does not exist to filter.
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim filterValues As New List(Of String)()

            ' Ελεγχουμε ποιο/-α ευρηματα εχει/-ουν τικαριστει

            If CHK_View_Timologia.Checked = True Then
                filterValues.Add("[Τύπος] = 'Τιμολόγια Πώλησης'")
            End If

            If CHK_View_Deltia_Apostolhs.Checked = True Then
                filterValues.Add("[Τύπος] = 'Δελτία Αποστολής / Επιστροφής'")
            End If

            If CHK_View_Apodeikseis.Checked = True Then
                filterValues.Add("[Τύπος] = 'Αποδείξεις Είσπραξης'")
            End If

            If CHK_View_Loipes_Kinhseis.Checked = True Then
                filterValues.Add("[Τύπος] = 'Λοιπές Κινήσεις'")
            End If

            If CHK_View_Ypoloipo_Apo_Metafora.Checked = True Then
                filterValues.Add("[Τύπος] = 'Υπόλοιπο (Από Μεταφορά)'")
            End If

            ' With no box checked, the filter compares against the literal text 'Nothing', so the
            ' list is not left unfiltered; only rows whose type reads exactly that remain.
            If filterValues.Count = 0 Then
                filterValues.Add("[Τύπος] = 'Nothing'")
            End If

            ' The checked conditions are joined with OR. For example, invoices plus receipts give
            ' "[Τύπος] = 'Τιμολόγια Πώλησης' OR [Τύπος] = 'Αποδείξεις Είσπραξης'".
            GV_List.Columns("Τύπος").FilterInfo = New ColumnFilterInfo(String.Join(" OR ", filterValues))


        Catch ex As Exception
            XtraMessageBox.Show(Me,
    "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged) // Αδυναμία εφαρμογής φίλτρου." & vbCrLf &
    "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " EDIT VALUE CHANGED "

    Private Sub RDG_Provolh_EditValueChanged(sender As Object, e As EventArgs) Handles RDG_Provolh.EditValueChanged
        Try

            ' Both detail columns show only for the value "Αναλυτική" and any other value hides
            ' them. A Nothing EditValue throws into the empty catch, leaving visibility unchanged.
            GV_List.Columns("Περιγραφή Κίνησης").Visible = If(RDG_Provolh.EditValue.ToString = "Αναλυτική", True, False)
            GV_List.Columns("Ποσό Κίνησης").Visible = If(RDG_Provolh.EditValue.ToString = "Αναλυτική", True, False)

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " CUSTOM FUNCTIONS "

    ' Ανανέωση Footer Texts όλων των GridViews του GridControl -> (Όλους τους ύψους, αναλόγως τα φίλτρα και το αν είναι ενεργοποιημένα τα υποσύνολα)
    Private Sub Fr_Updates_Footer_Texts()
        Try

            ' Without data, the three status-bar totals are reset to zero text.
            If GV_List.DataSource Is Nothing Then
                TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
                TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
                TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"
            Else
                ' The wait form is shown only if it is not already visible, so a caller that
                ' opened it keeps a single instance; the Finally block closes it in every case.
                If Not SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.ShowWaitForm()
                End If
                SplashScreenManager1.SetWaitFormDescription("Ενημέρωση Συνόλων σε εξέλιξη...")

                Dim TMP_Take_H As Boolean = If(CHK_View_Ypoloipo_Apo_Metafora.Checked = True, True, False)
                ' When the carried-over box is checked, row 0 is treated as the opening balance
                ' row: its running balance seeds the total and the loop starts at row 1. Otherwise
                ' the sum starts at 0 from row 0.
                Dim TMP_Progressive_H As Double = If(CHK_View_Ypoloipo_Apo_Metafora.Checked = True, CDbl(GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")), 0)
                Dim TMP_Current_Ypoloipo As Double = TMP_Progressive_H

                ' Indices are visible row handles in display order, so the balance follows the
                ' current filter and sort. Example: a seed of 100, then debit 50/credit 20 gives
                ' 130, then credit 40 gives 90.
                For i As Integer = If(TMP_Take_H, 1, 0) To GV_List.RowCount - 1
                    TMP_Current_Ypoloipo = TMP_Current_Ypoloipo + CDbl(GV_List.GetRowCellValue(i, "Χρέωση")) - CDbl(GV_List.GetRowCellValue(i, "Πίστωση"))
                    GV_List.SetRowCellValue(i, "Προοδευτικό Υπόλοιπο", TMP_Current_Ypoloipo)
                Next

                ' Καταχώριση "Υπόλοιπο από Μεταφορά"
                Dim TMP_Ypoloipo_Apo_Metafora As Double = If(CHK_View_Ypoloipo_Apo_Metafora.Checked = True, CDbl(TMP_DataSet.Tables("Stoixeia_Pelath").Rows(0).Item("Υπόλοιπο (Από Μεταφορά)")), 0)
                ' The carried-over figure comes from the customer row loaded on selection, not
                ' from the grid; it counts as 0 when the box is unchecked. The period balance is
                ' the Χρέωση footer sum minus the Πίστωση sum, and the total adds the carried-over
                ' figure. For example, 70 carried with sums of 500 and 320 gives 180,00 and
                ' 250,00.
                TLS_Item_Ypoloipo_Apo_Metafora.Text = TMP_Ypoloipo_Apo_Metafora.ToString("N2") & " €"

                ' Καταχώριση "Υπόλοιπο Περιόδου"
                TLS_Item_Ypoloipo_Periodou.Text = (CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

                ' Καταχώριση "Υπόλοιπο Συνολικό"
                TLS_Item_Ypoloipo_Synoliko.Text = (TMP_Ypoloipo_Apo_Metafora + CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

            End If

        Catch ex As Exception
            ' The wait form is closed before the message box so that it does not sit over it.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Fr_Updates_Footer_Texts)." & vbCrLf &
                                "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    Private Sub REP_Combo_Epwnymia_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles REP_Combo_Epwnymia.CustomDrawCell
        ' In the customer lookup dropdown, the "Ενεργός" cell reading "Όχι" is painted red unless
        ' its row is selected, so the selection highlight stays readable.
        If Not e.IsRowSelected AndAlso e.Column.Caption = "Ενεργός" AndAlso e.DisplayText = "Όχι" Then
            e.Appearance.BackColor = Color.Red
        End If
    End Sub

    ' Χρησιμοποιείται πριν γίνει το Preview ή το Print
    Private Function Be_Careful_Before_Print() As Boolean
        ' Returns True as soon as any type box is unchecked or a find-panel search is set, that
        ' is, whenever the list may be hiding movements. It returns False only when all five boxes
        ' are checked and the search text is empty.
        If Not CHK_View_Timologia.Checked = True Then
            Return True
        End If
        If Not CHK_View_Deltia_Apostolhs.Checked = True Then
            Return True
        End If
        If Not CHK_View_Apodeikseis.Checked = True Then
            Return True
        End If
        If Not CHK_View_Loipes_Kinhseis.Checked = True Then
            Return True
        End If
        If Not CHK_View_Ypoloipo_Apo_Metafora.Checked = True Then
            Return True
        End If
        If Not GV_List.FindFilterText = "" Then
            Return True
        End If

        Return False
    End Function

    Private Sub BTN_Preview_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Preview.ItemClick
        Try

            ' Fr_Load_Report prepares Report; a False result stops before any preview window
            ' opens.
            If Not Fr_Load_Report() Then Exit Sub

            Dim P_View As New ReportPrintTool(Report, False)
            ' The preview uses the form's active look and feel, so it matches the application
            ' skin.
            P_View.ShowPreviewDialog(GetActiveLookAndFeel())

        Catch ex As Exception
            XtraMessageBox.Show(
                "Μη Αναμενόμενο Σφάλμα (BTN_Preview_ItemClick)." & vbCrLf &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                "Μήνυμα Σφάλματος",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Print_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Print.ItemClick
        Try

            If Not Fr_Load_Report() Then Exit Sub

            Dim P_View As New ReportPrintTool(Report, False)
            ' PrintDialog returns a nullable result; True means the user confirmed and the report
            ' went to the chosen printer.
            Dim dlgResult As Nullable(Of Boolean) = P_View.PrintDialog()
            If dlgResult.Value Then
                Dim p = P_View.PrinterSettings.PrinterName
            End If

        Catch ex As Exception
            XtraMessageBox.Show(
                "Μη Αναμενόμενο Σφάλμα (BTN_Print_ItemClick)." & vbCrLf &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                "Μήνυμα Σφάλματος",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
